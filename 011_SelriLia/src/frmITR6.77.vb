' Handles part of a return-entry form: per-column rate calculations on two spreadsheet grids,
' mirroring of one text field into another, tab navigation, and locking of capital-gains grid rows
' by residential status. WordPrint builds a Word document by copying a template to a file named
' after the PAN, opening it through Word interop, and running a fixed sequence of PopulateWord
' routines before saving and showing it. FormatRoman turns integers into Roman numerals. The
' remaining click handlers open external documents or a local tool, or pass the PAN, date of
' birth, name and a stored password to a browser form or an automation driver for login.
Imports System
Imports Word = Microsoft.Office.Interop.Word
Imports Microsoft.Office.Interop
Imports System.IO
Imports System.Data.OleDb
Imports System.Runtime.InteropServices.Marshal
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Microsoft.VisualBasic.ControlChars

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills rows 7 and 8 of the given column from rows 3 and 6, using a rate that rises from
    ''' column 1 to 7. In every column the row 8 rate is exactly half the row 7 rate. For example,
    ''' in column 2 a row 3 value of 1000 gives 300 and a row 6 value of 1000 gives 150. Math.Round
    ''' rounds midpoints to even by default, so 2.5 becomes 2. Any column outside 1 to 7 leaves the
    ''' grid unchanged.
    ''' </summary>
    Private Sub DPMCalculation(intCol As Integer)
        If intCol = 1 Then
            sprDPM_Sheet1.Cells(7, 1).Value = Math.Round(sprDPM_Sheet1.Cells(3, 1).Value * 0.15)
            sprDPM_Sheet1.Cells(8, 1).Value = Math.Round(sprDPM_Sheet1.Cells(6, 1).Value * 0.075)
        End If
        If intCol = 2 Then
            sprDPM_Sheet1.Cells(7, 2).Value = Math.Round(sprDPM_Sheet1.Cells(3, 2).Value * 0.3)
            sprDPM_Sheet1.Cells(8, 2).Value = Math.Round(sprDPM_Sheet1.Cells(6, 2).Value * 0.15)
        End If
        If intCol = 3 Then
            sprDPM_Sheet1.Cells(7, 3).Value = Math.Round(sprDPM_Sheet1.Cells(3, 3).Value * 0.4)
            sprDPM_Sheet1.Cells(8, 3).Value = Math.Round(sprDPM_Sheet1.Cells(6, 3).Value * 0.2)
        End If
        If intCol = 4 Then
            sprDPM_Sheet1.Cells(7, 4).Value = Math.Round(sprDPM_Sheet1.Cells(3, 4).Value * 0.5)
            sprDPM_Sheet1.Cells(8, 4).Value = Math.Round(sprDPM_Sheet1.Cells(6, 4).Value * 0.25)
        End If
        If intCol = 5 Then
            sprDPM_Sheet1.Cells(7, 5).Value = Math.Round(sprDPM_Sheet1.Cells(3, 5).Value * 0.6)
            sprDPM_Sheet1.Cells(8, 5).Value = Math.Round(sprDPM_Sheet1.Cells(6, 5).Value * 0.3)
        End If
        If intCol = 6 Then
            sprDPM_Sheet1.Cells(7, 6).Value = Math.Round(sprDPM_Sheet1.Cells(3, 6).Value * 0.8)
            sprDPM_Sheet1.Cells(8, 6).Value = Math.Round(sprDPM_Sheet1.Cells(6, 6).Value * 0.4)
        End If
        If intCol = 7 Then
            ' Column 7 uses a rate of 1, so row 7 is just row 3 rounded.
            sprDPM_Sheet1.Cells(7, 7).Value = Math.Round(sprDPM_Sheet1.Cells(3, 7).Value)
            sprDPM_Sheet1.Cells(8, 7).Value = Math.Round(sprDPM_Sheet1.Cells(6, 7).Value * 0.5)
        End If
    End Sub
    
    ''' <summary>
    ''' Same pattern as DPMCalculation, but on the DOA grid with columns 1 to 6 and a separate rate
    ''' table. Row 8 again uses half the row 7 rate. For example, in column 5 a row 3 value of 400
    ''' gives 100 and a row 6 value of 400 gives 50. Column 3 copies row 3 unchanged except for
    ''' rounding.
    ''' </summary>
    Private Sub DOACalculation(intCol As Integer)
        If intCol = 1 Then
            sprDOA_Sheet1.Cells(7, 1).Value = Math.Round(sprDOA_Sheet1.Cells(3, 1).Value * 0.05)
            sprDOA_Sheet1.Cells(8, 1).Value = Math.Round(sprDOA_Sheet1.Cells(6, 1).Value * 0.025)
        End If
        If intCol = 2 Then
            sprDOA_Sheet1.Cells(7, 2).Value = Math.Round(sprDOA_Sheet1.Cells(3, 2).Value * 0.1)
            sprDOA_Sheet1.Cells(8, 2).Value = Math.Round(sprDOA_Sheet1.Cells(6, 2).Value * 0.05)
        End If
        If intCol = 3 Then
            sprDOA_Sheet1.Cells(7, 3).Value = Math.Round(sprDOA_Sheet1.Cells(3, 3).Value * 1)
            sprDOA_Sheet1.Cells(8, 3).Value = Math.Round(sprDOA_Sheet1.Cells(6, 3).Value * 0.5)
        End If
        If intCol = 4 Then
            sprDOA_Sheet1.Cells(7, 4).Value = Math.Round(sprDOA_Sheet1.Cells(3, 4).Value * 0.1)
            sprDOA_Sheet1.Cells(8, 4).Value = Math.Round(sprDOA_Sheet1.Cells(6, 4).Value * 0.05)
        End If
        If intCol = 5 Then
            sprDOA_Sheet1.Cells(7, 5).Value = Math.Round(sprDOA_Sheet1.Cells(3, 5).Value * 0.25)
            sprDOA_Sheet1.Cells(8, 5).Value = Math.Round(sprDOA_Sheet1.Cells(6, 5).Value * 0.125)
        End If
        If intCol = 6 Then
            sprDOA_Sheet1.Cells(7, 6).Value = Math.Round(sprDOA_Sheet1.Cells(3, 6).Value * 0.2)
            sprDOA_Sheet1.Cells(8, 6).Value = Math.Round(sprDOA_Sheet1.Cells(6, 6).Value * 0.1)
        End If
    End Sub

    Private Sub txtTotalDedcuctionAllowable_TextChanged(sender As Object, e As EventArgs) Handles txtTotalDedcuctionAllowable.TextChanged
        ' Val reads leading numeric text and stops at the first non-numeric character, so "12abc"
        ' gives 12 and empty or non-numeric text gives 0. The target therefore always holds a
        ' number.
        txtDeductionChapVIA.Text = Val(txtTotalDedcuctionAllowable.Text)
    End Sub



    ''' <summary>
    ''' Lock state is set only when the tab strip is clicked while tab 12 (the STCG grid) or tab 13
    ''' (the LTCG grid) is selected. Non-Resident locks a fixed set of rows and Resident unlocks the
    ''' same set. Any other status text leaves the locks as they were.
    ''' </summary>
    Private Sub TabControl1_Click(sender As Object, e As EventArgs) Handles TabControl1.Click
        If cboResStatus.Text = "Non-Resident" Then
            If TabControl1.SelectedIndex = 12 Then
                sprSTCG_Sheet1.Rows(29).Locked = True
                sprSTCG_Sheet1.Rows(30).Locked = True
                sprSTCG_Sheet1.Rows(32).Locked = True

                sprSTCG_Sheet1.Rows(34).Locked = True
                sprSTCG_Sheet1.Rows(35).Locked = True
                sprSTCG_Sheet1.Rows(36).Locked = True

                sprSTCG_Sheet1.Rows(37).Locked = True
                sprSTCG_Sheet1.Rows(38).Locked = True
                sprSTCG_Sheet1.Rows(39).Locked = True
                sprSTCG_Sheet1.Rows(40).Locked = True

                sprSTCG_Sheet1.Rows(57).Locked = True
            End If
            If TabControl1.SelectedIndex = 13 Then
                sprLTCG_Sheet1.Rows(40).Locked = True
                sprLTCG_Sheet1.Rows(41).Locked = True
                sprLTCG_Sheet1.Rows(42).Locked = True

                sprLTCG_Sheet1.Rows(43).Locked = True
                sprLTCG_Sheet1.Rows(44).Locked = True
                sprLTCG_Sheet1.Rows(46).Locked = True
                sprLTCG_Sheet1.Rows(47).Locked = True
                sprLTCG_Sheet1.Rows(48).Locked = True
                sprLTCG_Sheet1.Rows(49).Locked = True
                sprLTCG_Sheet1.Rows(50).Locked = True

                sprLTCG_Sheet1.Rows(51).Locked = True
                sprLTCG_Sheet1.Rows(52).Locked = True
                sprLTCG_Sheet1.Rows(53).Locked = True

                sprLTCG_Sheet1.Rows(68).Locked = True
            End If
        ElseIf cboResStatus.Text = "Resident" Then

            If TabControl1.SelectedIndex = 12 Then
                sprSTCG_Sheet1.Rows(29).Locked = False
                sprSTCG_Sheet1.Rows(30).Locked = False
                sprSTCG_Sheet1.Rows(32).Locked = False

                sprSTCG_Sheet1.Rows(34).Locked = False
                sprSTCG_Sheet1.Rows(35).Locked = False
                sprSTCG_Sheet1.Rows(36).Locked = False

                sprSTCG_Sheet1.Rows(37).Locked = False
                sprSTCG_Sheet1.Rows(38).Locked = False
                sprSTCG_Sheet1.Rows(39).Locked = False
                sprSTCG_Sheet1.Rows(40).Locked = False

                sprSTCG_Sheet1.Rows(57).Locked = False
            End If
            If TabControl1.SelectedIndex = 13 Then
                sprLTCG_Sheet1.Rows(40).Locked = False
                sprLTCG_Sheet1.Rows(41).Locked = False
                sprLTCG_Sheet1.Rows(42).Locked = False

                sprLTCG_Sheet1.Rows(43).Locked = False
                sprLTCG_Sheet1.Rows(44).Locked = False
                sprLTCG_Sheet1.Rows(46).Locked = False
                sprLTCG_Sheet1.Rows(47).Locked = False
                sprLTCG_Sheet1.Rows(48).Locked = False
                sprLTCG_Sheet1.Rows(49).Locked = False
                sprLTCG_Sheet1.Rows(50).Locked = False

                sprLTCG_Sheet1.Rows(51).Locked = False
                sprLTCG_Sheet1.Rows(52).Locked = False
                sprLTCG_Sheet1.Rows(53).Locked = False

                sprLTCG_Sheet1.Rows(68).Locked = False
            End If
        End If
    End Sub

    Private Sub btnPrev_Click(sender As Object, e As EventArgs) Handles btnPrev.Click

        ' The guard keeps the index from going below the first tab.
        If TabControl1.SelectedIndex > 0 Then TabControl1.SelectTab(TabControl1.SelectedIndex - 1)

    End Sub

    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click

        ' The guard stops at the last tab, so Next on the final tab does nothing.
        If TabControl1.SelectedIndex < TabControl1.TabCount - 1 Then

            TabControl1.SelectTab(TabControl1.SelectedIndex + 1)

        End If

    End Sub
    ''' <summary>
    ''' Kept at class level so the document opened in WordPrint stays reachable outside that method.
    ''' </summary>
    Dim ITRDoc As Word.Document
    ''' <summary>
    ''' A PAN is required because it names the output file. Errors jump to L1, which logs and
    ''' reports the error and then resumes at L0, so the wait cursor is always restored.
    ''' </summary>
    Private Sub WordPrint()
        On Error GoTo L1
        If txtPAN.Text = "" Then
            MsgBox("Enter PAN of the Assessee after that click here.")
            Exit Sub

        End If
        Me.Cursor = Cursors.WaitCursor
        Dim strTemplate As Object
        Dim strITROutput As Object
        strTemplate = Application.StartupPath + "\Report\ITR6-15"
        strITROutput = Application.StartupPath + "\ITRWord\" + txtPAN.Text + ".docx"
        ' File.Copy throws when the destination already exists, so any earlier output for this PAN
        ' is removed first. If the output folder is missing, the copy throws and control passes to
        ' the error handler.
        If System.IO.File.Exists(strITROutput) Then
            System.IO.File.Delete(strITROutput)
        End If
        System.IO.File.Copy(strTemplate, strITROutput)
        Dim wordApp As Word.Application
        ' A new Word instance starts hidden and is only made visible after the document is filled
        ' and saved.
        wordApp = New Word.Application
        ITRDoc = wordApp.Documents.Open(strITROutput)
        ITRDoc.Activate()
        Dim fndReplace As Word.Find
        fndReplace = wordApp.ActiveWindow.Selection.Find
        ' Sets up the selection's Find object once, before the populate calls: forward search that
        ' wraps round the document, with formatting cleared on both the search and the
        ' replacement.
        With fndReplace
            .ClearFormatting()
            .Replacement.ClearFormatting()
            .Forward = True
            .Wrap = Word.WdFindWrap.wdFindContinue

        End With
        PopulateWordPI()
        PopulateWordBS()
        PopulateWordPL()
        PopulateWordOI()
        PopulateWordQDTrading()
        PopulateWordQDRawMaterial()
        PopulateWordQDByProduct()
        PopulateWordTI()
        PopulateWordBankSchedule()
        PopulateWordTDS()
        PopulateWordSchHP()
        PopulateWordBP()
        PopulateWordDPM()
        PopulateWordDEP()
        PopulateWordCG()
        PopulateWordOS()
        PopulateWordLossese()
        PopulateWord80GA()
        PopulateWord80GB()
        PopulateWord80GC()
        PopulateWord80GD()
        PopulateWord80IA()
        PopulateWordVIA()
        PopulateWordSI()

        PopulateWordEI()

        PopulateWordMAT()
        PopulateWordSchDDT()
        PopulateWordSchBBS()
        PopulateWordFSI()

        PopulateWordTR()
        PopulateWordFA()
        ' Saving happens only after every populate step has run, so a failure part-way through
        ' leaves the copied file unsaved.
        ITRDoc.Save()
        ' Moves the selection to the first page before showing Word, so the user starts at the top
        ' of the document.
        wordApp.Selection.GoTo(What:=Word.WdGoToItem.wdGoToPage, Which:=Word.WdGoToDirection.wdGoToFirst, Name:="1")
        wordApp.Visible = True
        ITRDoc.ActiveWindow.DocumentMap = True
        wordApp.Activate()
L0:
        Me.Cursor = Cursors.Default

        Exit Sub
L1:
        ClsError.LogError("frmITR2A - PicPreview_Click")
        ClsError.ReportErrors()
        Resume L0
    End Sub
    ''' <summary>
    ''' Each pass of the loop takes the lowest decimal digit and prepends its numerals, with i
    ''' stepping through the unit, tens and hundreds symbol pairs. Whatever remains after three
    ''' digits is prepended as that many M characters. Trace for 1994: 4 gives IV, then 9 gives XC
    ''' (XCIV), then 9 gives CM (CMXCIV), and the remaining 1 adds M, giving MCMXCIV. Zero returns
    ''' "0", and a negative input gets a leading minus sign.
    ''' </summary>
    Private Function FormatRoman(ByVal n As Integer, ByVal bytCase As Byte) As String
        ' Unit symbol: IV; tens symbol: XL; hundreds symbol: CD; thousands symbol: M.
        Dim strNumerals As String
        Dim i As Integer
        Dim intUnit As Integer
        Dim intNumber As Integer
        If n = 0 Then
            FormatRoman = "0"
            Exit Function
        End If
        ' Keep the numerals in a variable
        ' so we can use this function for both upper- and lowercase
        If bytCase = 1 Then
            strNumerals = "IVXLCDM"
        Else
            strNumerals = "ivxlcdm"
        End If
        ' The absolute value is converted here, and the sign is added back at the end.
        intNumber = Math.Abs(n)
        ' Unlike most conversions, this starts with the least significant digit
        ' and ends with the most significant, so build RetVal backwards:
        FormatRoman = ""
        For i = 1 To 5 Step 2
            ' Get least significant digit:
            intUnit = intNumber Mod 10
            ' Lop off least significant digit:
            intNumber = intNumber \ 10
            ' Which "ten to the x" column are we working on?
            Select Case intUnit
                Case 0 To 3
                    ' Units 1-3 are just that many "Is"
                    ' (I, II, III, X, XX, XXX, etc.)
                    ' Prepend to substring to deal w/ MSD
                    FormatRoman = FormatRoman.PadLeft(intUnit + Len(FormatRoman), _
                        CChar(Mid$(strNumerals, i, 1)))

                Case 4
                    ' Prepend "4-digit" to what we have so far:
                    FormatRoman = Mid$(strNumerals, i, 2) & FormatRoman

                Case 5 To 8
                    ' Deal w/ powers-of-five symbols:
                    ' Prepend to substring to deal w/ MSD
                    FormatRoman = (Mid$(strNumerals, i + 1, 1) & FormatRoman.PadLeft((intUnit - 5) + Len(FormatRoman), CChar(Mid$(strNumerals, i, 1))))

                Case 9
                    ' Units 9, 90 and 900  (IX, XC, CM)
                    FormatRoman = Mid$(strNumerals, i, 1) & Mid$(strNumerals, i + 2, 1) & FormatRoman
            End Select
        Next i
        ' Get any remaining significant numbers, these will just be "M"s
        ' (if this number is less than 4000)
        FormatRoman = FormatRoman.PadLeft(intNumber + Len(FormatRoman), "M"c)
        If n < 0 Then FormatRoman = "-" & FormatRoman
    End Function

    Private Sub Label363_Click(sender As Object, e As EventArgs) Handles Label363.Click

        ' Process.Start with an address opens it in the system's default handler.
        System.Diagnostics.Process.Start("https://incometaxindiaefiling.gov.in/eFiling/Portal/DownloadUtil/ITR_Validation_Rules/ITR-6/ITR6_Rules_AY_2015-16_V1.2.pdf")

    End Sub

    Private Sub lblDSCUseManual_Click(sender As Object, e As EventArgs) Handles lblDSCUseManual.Click

        System.Diagnostics.Process.Start("http://incometaxindiaefiling.gov.in/eFiling/Portal/StaticPDF/DSC_Management_Utility_User_Manual.pdf")

    End Sub

    Private Sub PicDSC_Click(sender As Object, e As EventArgs) Handles PicDSC.Click

        ' The tool starts only if the file exists beside the executable. Process.Start then relies
        ' on the system's file association for that file type.
        If System.IO.File.Exists(Application.StartupPath & "\DSC_MGMT_UTILITY.jar") = True Then
            System.Diagnostics.Process.Start(Application.StartupPath & "\DSC_MGMT_UTILITY.jar")
        End If

    End Sub

    Private Sub lblDITLogin_Click(sender As Object, e As EventArgs) Handles lblDITLogin.Click

        ' Copies login details into the shared default instance of frmWebBrowser before showing
        ' it.
        frmWebBrowser.lblDOB.Text = mskDOB.Text
        frmWebBrowser.lblITR.Text = 1
        frmWebBrowser.lblPWD.Text = strefilingPwd
        frmWebBrowser.lblUseID.Text = txtPAN.Text
        frmWebBrowser.lblName.Text = txtAssesseeName.Text
        ' lblAudited is set only on "Yes", so any other answer leaves whatever value that label
        ' already held.
        If cboSec44ABabYesNo.Text = "Yes" Then
            frmWebBrowser.lblAudited.Text = 1
        End If

        frmWebBrowser.Show()
        frmWebBrowser.BringToFront()
    End Sub

    Private Sub lblChrome_Click(sender As Object, e As EventArgs) Handles lblChrome.Click
        ' Passes the PAN, stored password, date of birth and the form label "ITR-6" to the
        ' driver's login routine.
        Dim obj As DriverforAutomation = New DriverforAutomation()
        obj.LoginByChrome(txtPAN.Text, strefilingPwd, mskDOB.Text, "ITR-6")
    End Sub


End Class
