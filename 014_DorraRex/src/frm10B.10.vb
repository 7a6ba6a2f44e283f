' Gives the form its interactive behaviour through event handlers that keep no state of their own.
' Action buttons take btnGreen's background image while hovered and btnViolet's when the pointer
' leaves. The sprPoint4 grid gains a row when the user advances past its end, and choosing a year
' fills three date boxes. In sprPart3, a pin code in column 13 is passed with the sheet and row to
' clsPinMaster after columns 14 to 17 of that row are blanked.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports FarPoint.Win.Spread
Imports ITR_26

Partial Public Class frm10B
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each Leave handler restores btnViolet's image, undoing the btnGreen image its matching Hover
    ''' handler sets.
    ''' </summary>
    Private Sub btnSave_MouseLeave(sender As Object, e As EventArgs) Handles btnSave.MouseLeave
        btnSave.BackgroundImage = btnViolet.BackgroundImage
    End Sub

    Private Sub btnPrint_MouseHover(sender As Object, e As EventArgs) Handles btnPrint.MouseHover
        btnPrint.BackgroundImage = btnGreen.BackgroundImage
    End Sub
    Private Sub btnPrint_MouseLeave(sender As Object, e As EventArgs) Handles btnPrint.MouseLeave
        btnPrint.BackgroundImage = btnViolet.BackgroundImage
    End Sub

    Private Sub btnPreview_MouseHover(sender As Object, e As EventArgs) Handles btnPreview.MouseHover
        btnPreview.BackgroundImage = btnGreen.BackgroundImage

    End Sub

    Private Sub btnPreview_MouseLeave(sender As Object, e As EventArgs) Handles btnPreview.MouseLeave
        btnPreview.BackgroundImage = btnViolet.BackgroundImage

    End Sub

    ''' <summary>
    ''' The Handles clause, not the XML in the name, ties this handler to btnImportjson.
    ''' </summary>
    Private Sub btnImportXML_MouseHover(sender As Object, e As EventArgs) Handles btnImportjson.MouseHover
        btnImportjson.BackgroundImage = btnGreen.BackgroundImage
    End Sub

    Private Sub btnImportXML_MouseLeave(sender As Object, e As EventArgs) Handles btnImportjson.MouseLeave
        btnImportjson.BackgroundImage = btnViolet.BackgroundImage
    End Sub

    Private Sub btnGenerateXML_MouseHover(sender As Object, e As EventArgs) Handles btnGenerateJson.MouseHover
        btnGenerateJson.BackgroundImage = btnGreen.BackgroundImage
    End Sub

    Private Sub btnGenerateXML_MouseLeave(sender As Object, e As EventArgs) Handles btnGenerateJson.MouseLeave
        btnGenerateJson.BackgroundImage = btnViolet.BackgroundImage
    End Sub

    Private Sub btnClose_MouseHover(sender As Object, e As EventArgs) Handles btnClose.MouseHover
        btnClose.BackgroundImage = btnGreen.BackgroundImage
    End Sub

    Private Sub btnClose_MouseLeave(sender As Object, e As EventArgs) Handles btnClose.MouseLeave
        btnClose.BackgroundImage = btnViolet.BackgroundImage
    End Sub

    Private Sub btnCheckWithValidator_MouseHover(sender As Object, e As EventArgs) Handles btnCheckWithValidator.MouseHover
        btnCheckWithValidator.BackgroundImage = btnGreen.BackgroundImage
    End Sub

    Private Sub btnCheckWithValidator_MouseLeave(sender As Object, e As EventArgs) Handles btnCheckWithValidator.MouseLeave
        btnCheckWithValidator.BackgroundImage = btnViolet.BackgroundImage
    End Sub


    Private Sub TabPage2_Click(sender As Object, e As EventArgs) Handles TabPage2.Click

    End Sub

    Private Sub txtAnn1_TextChanged(sender As Object, e As EventArgs) Handles txtAnn1.TextChanged

    End Sub

    Private Sub auditDt_MaskInputRejected(sender As Object, e As MaskInputRejectedEventArgs) Handles auditDt.MaskInputRejected

    End Sub

    Private Sub sprPoint4_Advance(sender As Object, e As AdvanceEventArgs) Handles sprPoint4.Advance
        ' AdvanceNext is true when the user moves forward past the last cell. The row is inserted
        ' at index Rows.Count, which appends it, so a sheet of 5 rows gets a new row at index 5.
        If e.AdvanceNext = True Then
            sprPoint4_Sheet1.Rows.Add(sprPoint4_Sheet1.Rows.Count, 1)
        End If
    End Sub

    Private Sub cboYearEndedAY_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboYearEndedAY.SelectedIndexChanged
        ' The first four characters become the year, so "2024-25" gives "31/03/2024" in all three
        ' boxes. Text shorter than four characters makes Substring throw.
        If Not cboYearEndedAY.Text = "" Then
            txt1.Text = "31/03/" & cboYearEndedAY.Text.Substring(0, 4).ToString
            txt2.Text = txt1.Text
            txt3.Text = txt1.Text
        End If
    End Sub

    Private Sub sprPart3_KeyDown(sender As Object, e As KeyEventArgs) Handles sprPart3.KeyDown
        ' Enter runs the lookup on whatever column 13 holds, without the PinFileExist and
        ' six-character checks that LeaveCell applies. Columns 14 to 17 are blanked first so
        ' details from an earlier code do not stay beside a new one.
        If e.KeyCode = Keys.Enter Then
            sprPart3_Sheet1.Cells(sprPart3_Sheet1.ActiveRowIndex, 14).Text = ""
            sprPart3_Sheet1.Cells(sprPart3_Sheet1.ActiveRowIndex, 15).Text = ""
            sprPart3_Sheet1.Cells(sprPart3_Sheet1.ActiveRowIndex, 16).Text = ""
            sprPart3_Sheet1.Cells(sprPart3_Sheet1.ActiveRowIndex, 17).Text = ""
            clsPinMaster.GetPinCodeDetailsInSheet(sprPart3_Sheet1.Cells(sprPart3_Sheet1.ActiveRowIndex, 13).Text, sprPart3_Sheet1, sprPart3_Sheet1.ActiveRowIndex)
        End If
    End Sub

    Private Sub sprPart3_LeaveCell(sender As Object, e As LeaveCellEventArgs) Handles sprPart3.LeaveCell
        If clsPinMaster.PinFileExist Then
            'Pin Code
            If e.Column = 13 Then
                sprPart3_Sheet1.Cells(sprPart3_Sheet1.ActiveRowIndex, 14).Text = ""
                sprPart3_Sheet1.Cells(sprPart3_Sheet1.ActiveRowIndex, 15).Text = ""
                sprPart3_Sheet1.Cells(sprPart3_Sheet1.ActiveRowIndex, 16).Text = ""
                sprPart3_Sheet1.Cells(sprPart3_Sheet1.ActiveRowIndex, 17).Text = ""
                ' Only a code of exactly six characters is looked up. An empty or other-length
                ' entry leaves columns 14 to 17 blank.
                If Len(sprPart3_Sheet1.Cells(sprPart3_Sheet1.ActiveRowIndex, 13).Text) = 6 Then
                    clsPinMaster.GetPinCodeDetailsInSheet(sprPart3_Sheet1.Cells(sprPart3_Sheet1.ActiveRowIndex, 13).Text, sprPart3_Sheet1, sprPart3_Sheet1.ActiveRowIndex)
                End If
            End If

        End If
    End Sub
End Class
