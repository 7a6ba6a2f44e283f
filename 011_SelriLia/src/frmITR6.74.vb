' Fills the preview report's MAT, MATC and DDT schedule fields from the form's combo boxes, text
' boxes and spreadsheet grids. Each method reads its own controls and passes every value to
' SetCrText with ReportToPreview and a report field name, most of them built at run time from row
' and column positions. All three use On Error Resume Next, so a call that raises an error is
' passed over and the remaining fields are still written. Numeric entries go through Val, so blank
' or non-numeric text is sent as 0.
Imports System.Math
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Word = Microsoft.Office.Interop.Word
Imports DigiSign.aadhaar

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

#Region "Scheduled TCS Details Valid"
    Private Sub PreviewScheduleMAT()
        On Error Resume Next
        ' Each Yes/No combo becomes "Y" or "N"; any other text, such as blank, leaves that report
        ' field unwritten.
        If cboPLAcntPrepSchedVICompAct.Text = "Yes" Then
            SetCrText(ReportToPreview, "txtMATYesNo1", "Y")
        ElseIf cboPLAcntPrepSchedVICompAct.Text = "No" Then
            SetCrText(ReportToPreview, "txtMATYesNo1", "N")
        End If
        If cboPLAcctFlg.Text = "Yes" Then
            SetCrText(ReportToPreview, "txtMATYesNo2", "Y")
        ElseIf cboPLAcctFlg.Text = "No" Then
            SetCrText(ReportToPreview, "txtMATYesNo2", "N")
        End If
        If cboPLAcntPrepAsperAGM.Text = "Yes" Then
            SetCrText(ReportToPreview, "txtMATYesNo3", "Y")
        ElseIf cboPLAcntPrepAsperAGM.Text = "No" Then
            SetCrText(ReportToPreview, "txtMATYesNo3", "N")
        End If

        ' Reads only column 4 of SheetView7. Rows 1 and 11 are not read, so the 5 and 6 groups
        ' start at rows 2 and 12.
        SetCrText(ReportToPreview, "txtMAT4", Val(SheetView7.Cells(0, 4).Value))
        SetCrText(ReportToPreview, "txtMAT5a", Val(SheetView7.Cells(2, 4).Value))
        SetCrText(ReportToPreview, "txtMAT5b", Val(SheetView7.Cells(3, 4).Value))
        SetCrText(ReportToPreview, "txtMAT5c", Val(SheetView7.Cells(4, 4).Value))
        SetCrText(ReportToPreview, "txtMAT5d", Val(SheetView7.Cells(5, 4).Value))
        SetCrText(ReportToPreview, "txtMAT5e", Val(SheetView7.Cells(6, 4).Value))
        SetCrText(ReportToPreview, "txtMAT5f", Val(SheetView7.Cells(7, 4).Value))
        SetCrText(ReportToPreview, "txtMAT5g", Val(SheetView7.Cells(8, 4).Value))
        SetCrText(ReportToPreview, "txtMAT5h", Val(SheetView7.Cells(9, 4).Value))
        SetCrText(ReportToPreview, "txtMAT5i", Val(SheetView7.Cells(10, 4).Value))

        SetCrText(ReportToPreview, "txtMAT6a", Val(SheetView7.Cells(12, 4).Value))
        SetCrText(ReportToPreview, "txtMAT6b", Val(SheetView7.Cells(13, 4).Value))
        SetCrText(ReportToPreview, "txtMAT6c", Val(SheetView7.Cells(14, 4).Value))
        SetCrText(ReportToPreview, "txtMAT6d", Val(SheetView7.Cells(15, 4).Value))
        SetCrText(ReportToPreview, "txtMAT6e", Val(SheetView7.Cells(16, 4).Value))
        SetCrText(ReportToPreview, "txtMAT6f", Val(SheetView7.Cells(17, 4).Value))
        SetCrText(ReportToPreview, "txtMAT6g", Val(SheetView7.Cells(18, 4).Value))

        SetCrText(ReportToPreview, "txtMAT7", Val(SheetView7.Cells(19, 4).Value))
        SetCrText(ReportToPreview, "txtMAT8", Val(SheetView7.Cells(20, 4).Value))

    End Sub

    Private Sub PreviewScheduleMATC()
        On Error Resume Next
        SetCrText(ReportToPreview, "txtMATC1", Val(txtTaxUs115JBCurrAssYr.Text))
        SetCrText(ReportToPreview, "txtMATC2", Val(txtTaxOthProvCurrAssYr.Text))
        SetCrText(ReportToPreview, "txtMATC3", Val(txtAmtOfTaxWithCred.Text))
        ' One report row per filled grid row. Grid columns 2 to 6 map to name suffixes 1 to 5. For
        ' example, row 0 writes "txtGross11" through "txtMATBalance15", and row 2 writes
        ' "txtGross31" through "txtMATBalance35".
        For i = 0 To sprMATC_Sheet1.NonEmptyRowCount - 1
            SetCrText(ReportToPreview, "txtGross" & (i + 1).ToString & "1", Val(sprMATC_Sheet1.Cells(i, 2).Value))
            SetCrText(ReportToPreview, "txtMATCsetoff" & (i + 1).ToString & "2", Val(sprMATC_Sheet1.Cells(i, 3).Value))
            SetCrText(ReportToPreview, "txtMATCBFCredit" & (i + 1).ToString & "3", Val(sprMATC_Sheet1.Cells(i, 4).Value))
            SetCrText(ReportToPreview, "txtMATCCreditUtilised" & (i + 1).ToString & "4", Val(sprMATC_Sheet1.Cells(i, 5).Value))
            SetCrText(ReportToPreview, "txtMATBalance" & (i + 1).ToString & "5", Val(sprMATC_Sheet1.Cells(i, 6).Value))
        Next i
        SetCrText(ReportToPreview, "txtMATC5", Val(txtAmtTaxCredUs115JAA.Text))
        SetCrText(ReportToPreview, "txtMATC6", Val(txtAmtMATLiabAllAssYrAvailSubseqYr.Text))
    End Sub

    Private Sub PreviewScheduleDDT()
        On Error Resume Next
        Dim intDDTPendLitigNoticeTLVI As Integer
        Dim intDDTPendLitigNoticeIVB As Integer
        Dim intDDTPendLitigNoticeAtch As Integer

        ' Only columns from 4 onward are copied, and column j gets suffix j-3. For example, row 0
        ' column 4 writes "txtDDT11" and row 2 column 6 writes "txtDDT33". Blank cells are
        ' skipped, so their fields keep whatever they already held.
        For i = 0 To sprDDT_Sheet1.NonEmptyRowCount - 1
            For j = 4 To sprDDT_Sheet1.NonEmptyColumnCount - 1
                If sprDDT_Sheet1.Cells(i, j).Text <> "" Then
                    SetCrText(ReportToPreview, "txtDDT" & (i + 1).ToString & (j - 3).ToString, sprDDT_Sheet1.Cells(i, j).Text)
                End If
            Next j
        Next i

        ' Each category code in column 0 of the details grid has its own slot counter. Codes "1",
        ' "2" and "3" start at 1, 3 and 5, which leaves two report slots for each category before
        ' the next one begins.
        intDDTPendLitigNoticeTLVI = 1
        intDDTPendLitigNoticeIVB = 3
        intDDTPendLitigNoticeAtch = 5
        ' More than six filled rows cannot fit the slots, so the report gets a single "Details as
        ' attached" note and no row details.
        If sprDDTDetails_Sheet1.NonEmptyRowCount > 6 Then
            SetCrText(ReportToPreview, "txtDDTAttach", "Details as attached")
        Else
            ' Three passes over the same rows keep each category in grid order within its own
            ' slots. For example, with codes 2, 1, 2 in rows 0 to 2, row 1 fills slot 1
            ' ("txtDDTDate11"), and rows 0 and 2 fill slots 3 and 4.
            For i = 0 To sprDDTDetails_Sheet1.NonEmptyRowCount - 1
                If sprDDTDetails_Sheet1.Cells(i, 0).Text = "1" Then
                    SetCrText(ReportToPreview, "txtDDTDate" & intDDTPendLitigNoticeTLVI.ToString & "1", sprDDTDetails_Sheet1.Cells(i, 1).Text)
                    ' The name field joins columns 2 and 3 with no separator between them.
                    SetCrText(ReportToPreview, "txtDDTName" & intDDTPendLitigNoticeTLVI.ToString & "1", sprDDTDetails_Sheet1.Cells(i, 2).Text & (sprDDTDetails_Sheet1.Cells(i, 3).Text))
                    SetCrText(ReportToPreview, "txtDDTBSR" & intDDTPendLitigNoticeTLVI.ToString & "1", sprDDTDetails_Sheet1.Cells(i, 4).Text)
                    SetCrText(ReportToPreview, "txtDDTChallan" & intDDTPendLitigNoticeTLVI.ToString & "1", sprDDTDetails_Sheet1.Cells(i, 5).Text)
                    SetCrText(ReportToPreview, "txtDDTAmount" & intDDTPendLitigNoticeTLVI.ToString & "1", Val(sprDDTDetails_Sheet1.Cells(i, 6).Value))

                    ' The counter moves on only when a row of this category is written, so rows of
                    ' other codes do not use up its slots.
                    intDDTPendLitigNoticeTLVI = intDDTPendLitigNoticeTLVI + 1
                End If

            Next i
            For i = 0 To sprDDTDetails_Sheet1.NonEmptyRowCount - 1
                If sprDDTDetails_Sheet1.Cells(i, 0).Text = "2" Then
                    SetCrText(ReportToPreview, "txtDDTDate" & intDDTPendLitigNoticeIVB.ToString & "1", sprDDTDetails_Sheet1.Cells(i, 1).Text)
                    SetCrText(ReportToPreview, "txtDDTName" & intDDTPendLitigNoticeIVB.ToString & "1", sprDDTDetails_Sheet1.Cells(i, 2).Text & (sprDDTDetails_Sheet1.Cells(i, 3).Text))
                    SetCrText(ReportToPreview, "txtDDTBSR" & intDDTPendLitigNoticeIVB.ToString & "1", sprDDTDetails_Sheet1.Cells(i, 4).Text)
                    SetCrText(ReportToPreview, "txtDDTChallan" & intDDTPendLitigNoticeIVB.ToString & "1", sprDDTDetails_Sheet1.Cells(i, 5).Text)
                    SetCrText(ReportToPreview, "txtDDTAmount" & intDDTPendLitigNoticeIVB.ToString & "1", Val(sprDDTDetails_Sheet1.Cells(i, 6).Value))

                    ' This works the same way as the first pass, starting from slot 3.
                    intDDTPendLitigNoticeIVB = intDDTPendLitigNoticeIVB + 1
                End If
            Next i
            For i = 0 To sprDDTDetails_Sheet1.NonEmptyRowCount - 1
                If sprDDTDetails_Sheet1.Cells(i, 0).Text = "3" Then
                    SetCrText(ReportToPreview, "txtDDTDate" & intDDTPendLitigNoticeAtch.ToString & "1", sprDDTDetails_Sheet1.Cells(i, 1).Text)
                    SetCrText(ReportToPreview, "txtDDTName" & intDDTPendLitigNoticeAtch.ToString & "1", sprDDTDetails_Sheet1.Cells(i, 2).Text & (sprDDTDetails_Sheet1.Cells(i, 3).Text))
                    SetCrText(ReportToPreview, "txtDDTBSR" & intDDTPendLitigNoticeAtch.ToString & "1", sprDDTDetails_Sheet1.Cells(i, 4).Text)
                    SetCrText(ReportToPreview, "txtDDTChallan" & intDDTPendLitigNoticeAtch.ToString & "1", sprDDTDetails_Sheet1.Cells(i, 5).Text)
                    SetCrText(ReportToPreview, "txtDDTAmount" & intDDTPendLitigNoticeAtch.ToString & "1", Val(sprDDTDetails_Sheet1.Cells(i, 6).Value))

                    ' This works the same way as the first pass, starting from slot 5.
                    intDDTPendLitigNoticeAtch = intDDTPendLitigNoticeAtch + 1
                End If
            Next i
        End If

    End Sub

#End Region


End Class
