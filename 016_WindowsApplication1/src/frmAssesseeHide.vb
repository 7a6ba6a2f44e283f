' Lists assessees in a grid in one of two modes, chosen on load by whether the shared dtBday table
' has rows. Birthday mode fills today's birthday assessees with their mobile numbers and offers
' SMS and WhatsApp sending. Otherwise the grid is bound to assessees with HideStatus=1, and a text
' search filters the rows. On OK, ticked rows are unhidden and the index form's list is reloaded.
' The shared StrSql, strSMSMobileNumbers and blnSelectedSMS globals carry the query text and SMS
' state to other code.
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Public Class frmAssesseeHide
    Dim ToolTip1 As New System.Windows.Forms.ToolTip()
  
    Private Sub txtUnHideSearch_TextChanged(sender As Object, e As System.EventArgs)
        Call picUnHideSearch_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Matching is case-insensitive against the name (column 1) or PAN (column 2). An empty search
    ''' text matches every row, since Contains("") is true.
    ''' </summary>
    Private Sub picUnHideSearch_Click(sender As System.Object, e As System.EventArgs) Handles picUnHideSearch.Click
        Dim intRow As Int16
        For intRow = 0 To sprAssesseeHide_Sheet1.NonEmptyRowCount - 1
            If UCase(sprAssesseeHide_Sheet1.Cells(intRow, 1).Text).Contains(UCase(txtUnHideSearch.Text)) Or UCase(sprAssesseeHide_Sheet1.Cells(intRow, 2).Text).Contains(UCase(txtUnHideSearch.Text)) Then
                sprAssesseeHide_Sheet1.Rows(intRow).Visible = True
            Else
                sprAssesseeHide_Sheet1.Rows(intRow).Visible = False

            End If
        Next
    End Sub

    ''' <summary>
    ''' Relies on the hidden-mode layout, where column 0 holds AssesseeNo from the query and column
    ''' 5 is the checkbox column added on load.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' Any failure is logged and reported, then Resume L0 exits without closing the form.
        On Error GoTo L1
        Dim i, intRowNo As Int32
        Dim Issaved As Boolean = False
        For i = 0 To sprAssesseeHide_Sheet1.NonEmptyRowCount - 1
            intRowNo = sprAssesseeHide_Sheet1.Cells(i, 0).Value
            If sprAssesseeHide_Sheet1.Cells(i, 5).Value = True Then
                StrSql = "Update AssesseeInfo Set HideStatus=null Where AssesseeNo='" & intRowNo.ToString & "'"
                Connect.RunSql(StrSql)
                Issaved = True
            End If
        Next
       
        ' The index list is reloaded only if at least one row was unhidden.
        If Issaved = True Then
            frmAssesseeIndex.LoadAssesseeList()
        End If
        Me.Close()
L0:     Exit Sub
L1:     ClsError.LogError("frmAssessee - btnOK_Click") : ClsError.ReportErrors() : Resume L0
    End Sub

    Private Sub picSMS_Click(sender As System.Object, e As System.EventArgs) Handles picSMS.Click
        ' Sets the shared flag before showing the login form, so that form can tell the request
        ' came from this list.
        blnSelectedSMS = True
        frmSmsLogin.Show()
        frmSmsLogin.BringToFront()
    End Sub

    Private Sub picBDayWapro_Click(sender As Object, e As EventArgs) Handles picBDayWapro.Click
        strSMSMobileNumbers = ""
        ' Builds a comma-separated list from both mobile columns, keeping only trimmed values
        ' exactly 10 characters long. For example, row 0 with "1111111111" and blank gives
        ' "1111111111". Row 1 with "123" and "2222222222" then gives "1111111111,2222222222".
        For intRow As Int16 = 0 To sprAssesseeHide_Sheet1.NonEmptyRowCount - 1
            If strSMSMobileNumbers = "" Then
                If (Trim(sprAssesseeHide_Sheet1.Cells(intRow, 4).Text)).Length = 10 Then
                    strSMSMobileNumbers = (Trim(sprAssesseeHide_Sheet1.Cells(intRow, 4).Text))
                End If
                If (Trim(sprAssesseeHide_Sheet1.Cells(intRow, 5).Text)).Length = 10 Then
                    If strSMSMobileNumbers = "" Then
                        strSMSMobileNumbers = (Trim(sprAssesseeHide_Sheet1.Cells(intRow, 5).Text))
                    Else
                        strSMSMobileNumbers = (strSMSMobileNumbers & "," & Trim(sprAssesseeHide_Sheet1.Cells(intRow, 5).Text))
                    End If
                End If
            Else
                If (Trim(sprAssesseeHide_Sheet1.Cells(intRow, 4).Text)).Length = 10 Then
                    strSMSMobileNumbers = (strSMSMobileNumbers & "," & Trim(sprAssesseeHide_Sheet1.Cells(intRow, 4).Text))
                End If
                If (Trim(sprAssesseeHide_Sheet1.Cells(intRow, 5).Text)).Length = 10 Then
                    strSMSMobileNumbers = (strSMSMobileNumbers & "," & Trim(sprAssesseeHide_Sheet1.Cells(intRow, 5).Text))
                End If
            End If
        Next

        Dim objclsWhatsApp As New clsWhatsApp
        objclsWhatsApp.CheckWAProServiceInstalled()
        objclsWhatsApp.OpenWhatsapp()

    End Sub

    Private Sub frmHideAssessee_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If dtBday.Rows.Count > 0 Then
            Me.Text = "Today's Birthday Assessee List."
            ToolTip1.SetToolTip(btnOK, "")
            picSMS.Visible = True
            For i As Int16 = 0 To (dtBday.Rows.Count - 1)
                ' Grows the sheet one row at a time, so at least one row stays past the one being
                ' filled. With RowCount 3, i=2 adds a fourth row.
                If i >= sprAssesseeHide_Sheet1.RowCount - 1 Then
                    sprAssesseeHide_Sheet1.AddRows(sprAssesseeHide_Sheet1.RowCount, 1)
                End If
                sprAssesseeHide_Sheet1.Cells(i, 1).Text = dtBday.Rows(i)("AssesseeName").ToString()
                sprAssesseeHide_Sheet1.Cells(i, 2).Text = dtBday.Rows(i)("PAN").ToString()
                sprAssesseeHide_Sheet1.Cells(i, 3).Text = dtBday.Rows(i)("DOB").ToString()
                sprAssesseeHide_Sheet1.Cells(i, 4).Text = dtBday.Rows(i)("PAMobileNo").ToString()
                sprAssesseeHide_Sheet1.Cells(i, 5).Text = dtBday.Rows(i)("RAMobile").ToString()
            Next
        Else
            Me.Text = "Hidden Assessee Details"
            ToolTip1.SetToolTip(btnOK, "Save and Close list.")

            StrSql = "Select AssesseeNo,AssesseeName,PAN,Status,Assessee_Group from AssesseeInfo Where HideStatus=1 order by AssesseeName"
            Dim dtTable As DataTable = Connect.GetTable(StrSql)
            ' Binding yields columns 0–4 from the query. Raising ColumnCount to 6 then adds column
            ' 5, which becomes the checkbox that btnOK_Click reads.
            sprAssesseeHide_Sheet1.DataSource = dtTable
            sprAssesseeHide_Sheet1.ColumnCount = 6
            sprAssesseeHide_Sheet1.Columns(1).AllowAutoFilter = True
            sprAssesseeHide_Sheet1.Columns(1).Width = 250
            sprAssesseeHide_Sheet1.Columns(2).Label = "PAN"
            sprAssesseeHide_Sheet1.Columns(2).Width = 90
            sprAssesseeHide_Sheet1.Columns(3).Label = "PAN Status"
            sprAssesseeHide_Sheet1.Columns(3).Width = 120
            sprAssesseeHide_Sheet1.Columns(3).AllowAutoFilter = True
            sprAssesseeHide_Sheet1.Columns(4).Label = "Assessee_Group"
            sprAssesseeHide_Sheet1.Columns(4).AllowAutoFilter = True
            sprAssesseeHide_Sheet1.Columns(5).Label = "Select"
            Dim t As New CheckBoxCellType
            sprAssesseeHide_Sheet1.Columns(5).CellType = t
            picUnHideSearch.Visible = True
            txtUnHideSearch.Visible = True
        End If
    End Sub


End Class
