' A Windows Forms partial class for an ITR-2 return whose schedules are FarPoint Spread grids.
' Each grid's Advance handler adds a row when the user moves forward past the last cell. The
' validation grid's rows carry tab and control names in their cell Tags, so clicking a message
' jumps to that tab. The return-type combo builds saved-file paths, then either imports a saved
' file or keeps, clears or recomputes the data.
Imports FarPoint.Win.Spread

Partial Public Class frmITR2_19
    Inherits System.Windows.Forms.Form

    Dim streReturnFileRevised As String
    Dim streReturnFileIntimation As String
    Dim streReturnFileDefective As String
    Dim dtTaxDetails As New DataTable
    Dim dtAssesseeInfo As New DataTable
    Dim dtLTCG_2dDed As New DataTable
    Dim dtLTCG_3dDed As New DataTable
    Dim dtLTCG_4eDed As New DataTable
    Dim dtLTCG_5bDed As New DataTable
    Dim dtLTCG_6dDed As New DataTable
    Dim dtLTCG_7eDed As New DataTable
    Dim dtLTCG_9dDed As New DataTable

    Dim intM As Short = 0

    ''' <summary>
    ''' Adds at most one row per call, so callers must pass row indexes in order. With RowCount 3,
    ''' IntRowNum 3 grows the sheet to 4 and writes the text into row 3, column 0. An index of 5
    ''' would still add only one row.
    ''' </summary>
    Private Sub WriteErrorFile(ByVal IntRowNum As Integer, ByVal strText As String)
        If IntRowNum >= sprValidation_Sheet1.RowCount Then
            sprValidation_Sheet1.RowCount += 1
        End If
        sprValidation_Sheet1.Cells(IntRowNum, 0).Text = strText
    End Sub

    ''' <summary>
    ''' Only rows whose column-1 Tag is non-empty act as links. Column 0's Tag names the tab to
    ''' select and is also passed to SetSpreadWidth. Column 1's Tag holds a control name.
    ''' </summary>
    Private Sub sprValidation_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprValidation.CellClick
        If sprValidation_Sheet1.Cells(e.Row, 1).Tag <> "" Then
            TabControl1.SelectTab(sprValidation_Sheet1.Cells(e.Row, 0).Tag)
            Dim c As New Control()
            c.Name = sprValidation_Sheet1.Cells(e.Row, 1).Tag
            c.Focus()
            SetSpreadWidth(sprValidation_Sheet1.Cells(e.Row, 0).Tag)
        End If
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' AdvanceNext is true when the user moves forward past the last cell. The blank row goes in at
    ''' NonEmptyRowCount, just after the last row holding data. With 4 filled rows it is inserted at
    ''' index 4, even if empty rows follow.
    ''' </summary>
    Private Sub sprITR2SchdTR_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchdTR.Advance
        If e.AdvanceNext Then
            sprITR2SchdTR_Sheet1.AddRows(sprITR2SchdTR_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    Private Sub sprTCS_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTCS.Advance
        If e.AdvanceNext Then
            sprTCS_Sheet1.AddRows(sprTCS_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    Private Sub sprSchITR2FAA_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchITR2FAA.Advance
        If e.AdvanceNext Then
            sprSchITR2FAA_Sheet1.AddRows(sprSchITR2FAA_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    Private Sub sprITR2SchFAB_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAB.Advance
        If e.AdvanceNext Then
            sprITR2SchFAB_Sheet1.AddRows(sprITR2SchFAB_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    Private Sub sprITR2SchFAC_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAC.Advance
        If e.AdvanceNext Then
            sprITR2SchFAC_Sheet1.AddRows(sprITR2SchFAC_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    Private Sub sprITR2SchFAD_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAD.Advance
        If e.AdvanceNext Then
            sprITR2SchFAD_Sheet1.AddRows(sprITR2SchFAD_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    Private Sub sprITR2SchFAE_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAE.Advance
        If e.AdvanceNext Then
            sprITR2SchFAE_Sheet1.AddRows(sprITR2SchFAE_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    Private Sub sprITR2SchFAF_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAF.Advance
        If e.AdvanceNext Then
            sprITR2SchFAF_Sheet1.AddRows(sprITR2SchFAF_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the schedule grids above, this grid and sprTDS26QB grow by appending at the end
    ''' through RowCount.
    ''' </summary>
    Private Sub sprOSOther_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprOSOther.Advance
        If e.AdvanceNext Then
            sprOSOther_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprTDS26QB_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTDS26QB.Advance
        If e.AdvanceNext Then
            sprTDS26QB_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' The total is rebuilt from zero on every cell change rather than adjusted by the edited
    ''' amount. It sums column 8 of each row up to NonEmptyRowCount, so rows of 1000 and 250 give
    ''' 1250. Val re-reads the running text on each pass.
    ''' </summary>
    Private Sub sprTDS26QB_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprTDS26QB.Change
        txtSellerTDS.Text = 0
        For j = 0 To sprTDS26QB_Sheet1.NonEmptyRowCount - 1
            txtSellerTDS.Text = Val(txtSellerTDS.Text) + sprTDS26QB_Sheet1.Cells(j, 8).Value
        Next
    End Sub

    Private Sub cboReturnType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' The paths are refreshed before the load check, so they are current even when loading
        ' exits early.
        streReturnFile = DBPath & "\ITR\" & strITRName & " " & intAssesseeNo & " " & strAY
        streReturnFileRevised = DBPath & "\ITR" & strITRName & " " & intAssesseeNo & " " & strAY & "R"
        streReturnFileIntimation = DBPath & "\ITR\" & strITRName & " " & intAssesseeNo & " " & strAY & "I"
        streReturnFileDefective = DBPath & "\ITR\" & strITRName & " " & intAssesseeNo & " " & strAY & "D"

        ' During form loading the paths are set but no file is loaded and no prompt is shown.
        If blnLoadFormITR = True Then
            Exit Sub
        End If

        ' The three amended types share one pattern. If their saved file exists,
        ' FillITRDetails("") first fills the form and the XML import then overwrites it. Otherwise
        ' the user chooses whether to keep the data already shown.
        If cboReturnType.Text = "Revised" Then
            If (Dir(streReturnFileRevised)) <> "" Then
                FillITRDetails("")
                ImportFromXML(streReturnFileRevised)
                lblFillFrom.Text = "Fill from Saved Data"
                lblFillFrom.ForeColor = Color.Red
            Else
                Dim intResult As Short
                intResult = MsgBox("Do You want to retain the Original Data", MsgBoxStyle.YesNo, "GalreRen IT")
                ' MsgBox returns 7 for No, which wipes the form. Yes leaves the current data in
                ' place.
                If intResult = 7 Then
                    ClearForm()
                Else
                    lblFillFrom.Text = "Fill from Original Data"
                    lblFillFrom.ForeColor = Color.Blue
                End If
            End If
            ' The acknowledgement number and date are copied into the receipt fields so the
            ' revision refers to the original filing.
            cboReturnCode.Text = "17-Revised Return-139(5)"
            txtReceiptNo.Text = strAckNo
            mskRetDate.Text = strAckDate
        ElseIf cboReturnType.Text = "Rectification" Then
            ' Rectification moves focus to the name field and, unlike the other amended types,
            ' does not set a return code.
            txtLastName.Focus()
            If (Dir(streReturnFileIntimation)) <> "" Then
                FillITRDetails("")
                ImportFromXML(streReturnFileIntimation)
                lblFillFrom.Text = "Fill from Saved Data"
                lblFillFrom.ForeColor = Color.Blue
            Else
                Dim intResult As Short
                intResult = MsgBox("Do You want to retain the Original Data", MsgBoxStyle.YesNo, "GalreRen IT")
                If intResult = 7 Then
                    ClearForm()
                Else
                    lblFillFrom.Text = "Fill from Original Data"
                    lblFillFrom.ForeColor = Color.Blue
                End If
            End If
            txtReceiptNo.Text = strAckNo
            mskRetDate.Text = strAckDate
        ElseIf cboReturnType.Text = "Defective Return u/s139(9)" Then
            If (Dir(streReturnFileDefective)) <> "" Then
                FillITRDetails("")
                ImportFromXML(streReturnFileDefective)
                lblFillFrom.Text = "Fill from Saved Data"
                lblFillFrom.ForeColor = Color.Red
            Else
                Dim intResult As Short
                intResult = MsgBox("Do You want to retain the Original Data", MsgBoxStyle.YesNo, "GalreRen IT")
                If intResult = 7 Then
                    ClearForm()
                Else
                    lblFillFrom.Text = "Fill from Original Data"
                    lblFillFrom.ForeColor = Color.Blue
                End If
            End If
            cboReturnCode.Text = "18-Response to Notice-u/s 139(9)"
            txtReceiptNo.Text = strAckNo
            mskRetDate.Text = strAckDate
        Else
            ' For an original return, a saved file is loaded onto a cleared form rather than one
            ' filled by FillITRDetails. Without a saved file the form is left as it is, and the
            ' label says the figures come from the computation.
            If (Dir(streReturnFile)) <> "" Then

                ClearForm()
                ImportFromXML(streReturnFile)
                lblFillFrom.Text = "Fill from Saved Data"
                lblFillFrom.ForeColor = Color.Red
            Else
                lblFillFrom.Text = "Fill from Computation"
                lblFillFrom.ForeColor = Color.Blue
            End If
        End If
    End Sub
End Class
