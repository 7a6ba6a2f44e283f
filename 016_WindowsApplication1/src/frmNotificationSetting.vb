' Lets the user view and edit notification settings for one assessment year in a Spread sheet
' whose rows mirror the NotificationsDetails table, with column 0 holding RowId. The year combos
' are kept one position apart, and any change reloads the sheet through LoadNotificationSetting.
' Saving walks the sheet, updating rows that carry a RowId and inserting the rest, then reloads so
' new rows pick up their ids.
Imports System.IO, System.Text, FarPoint.Win
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread
Imports System.Data.OleDb

Public Class frmNotificationSetting
    ''' <summary>
    ''' Closing this form makes the options form visible again.
    ''' </summary>
    Private Sub frmNotificationSetting_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        frmOptions.Visible = True
    End Sub
    Private Sub frmNotificationSetting_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cboAY.Items.AddRange(strAYList)
        ' The financial-year list has one more entry than the assessment-year list, so the
        ' financial-year index can sit at the assessment-year index plus one.
        cboFY.Items.AddRange(strAYList)
        cboFY.Items.Add("2014-15")
        cboAY.SelectedIndex = 0
        cboFY.SelectedIndex = 1
        ' The handler is attached only after both indexes are set, so setting the financial year
        ' during load does not trigger it.
        AddHandler cboFY.SelectedIndexChanged, AddressOf cboFY_SelectedIndexChanged
        LoadNotificationSetting()
    End Sub

    Private Sub cboAY_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAY.SelectedIndexChanged
        If (cboAY.SelectedIndex <> -1) And (cboAY.Text <> "") Then
            ' For example, assessment index 2 selects financial index 3, whose handler sets the
            ' assessment index back to 2.
            cboFY.SelectedIndex = cboAY.SelectedIndex + 1
            LoadNotificationSetting()
        End If
    End Sub
    Private Sub cboFY_SelectedIndexChanged(sender As Object, e As EventArgs)
        If (cboFY.SelectedIndex <> -1) And (cboFY.Text <> "") Then
            ' Financial index 0 maps to assessment index 1, and that handler then moves the
            ' financial index to 2.
            cboAY.SelectedIndex = If(cboFY.SelectedIndex = 0, 1, cboFY.SelectedIndex - 1)
            LoadNotificationSetting()
        End If
    End Sub
    ''' <summary>
    ''' Doubles each single quote so a value stays inside its SQL literal, for example it's becomes
    ''' it''s.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function
    Sub LoadNotificationSetting()
        ' Rows are read only for the assessment year, never filtered by financial year.
        Dim dt1 As DataTable = GetTable("Select RowId,ReturnType,Particulars,DueDate,DueMonth,MsgDisplay,DaysBeforeNotify,MSGStatus from NotificationsDetails where AY='" + SqlText(cboAY.Text) + "'")
        If dt1.Rows.Count > 0 Then
            sprNotificationSetting_Sheet1.DataAutoCellTypes = False
            sprNotificationSetting_Sheet1.DataAutoSizeColumns = False
            sprNotificationSetting_Sheet1.DataMember = "FinAssetNames"
            sprNotificationSetting_Sheet1.DataSource = dt1
            For i As Int16 = 0 To sprNotificationSetting_Sheet1.NonEmptyRowCount - 1
                sprNotificationSetting_Sheet1.Rows(i).Height = sprNotificationSetting_Sheet1.Rows(i).GetPreferredHeight()
            Next
        Else
            Dim Obj As New ClsCreateTable
            dt1 = Obj.LoadDefaultNotificationSetting()
            sprNotificationSetting_Sheet1.DataAutoCellTypes = False
            sprNotificationSetting_Sheet1.DataAutoSizeColumns = False
            sprNotificationSetting_Sheet1.DataMember = "FinAssetNames"
            sprNotificationSetting_Sheet1.DataSource = dt1
            For i As Int16 = 0 To sprNotificationSetting_Sheet1.NonEmptyRowCount - 1
                sprNotificationSetting_Sheet1.Cells(i, 0).Text = ""
                sprNotificationSetting_Sheet1.Rows(i).Height = sprNotificationSetting_Sheet1.Rows(i).GetPreferredHeight()
            Next
        End If
    End Sub
    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        For i As Int16 = 0 To sprNotificationSetting_Sheet1.NonEmptyRowCount - 1
            ' A blank RowId marks a row not yet stored.
            If sprNotificationSetting_Sheet1.Cells(i, 0).Text.Trim <> "" Then
                ' Every field is rewritten, and AY is set to the year currently selected.
                Dim sql As String = "UPDATE [NotificationsDetails] SET [AY] = '" & SqlText(cboAY.Text) & "',[ReturnType] = '" & SqlText(sprNotificationSetting_Sheet1.Cells(i, 1).Text) & "',[Particulars] = '" & SqlText(sprNotificationSetting_Sheet1.Cells(i, 2).Text) & "',[DueDate] = '" & SqlText(sprNotificationSetting_Sheet1.Cells(i, 3).Text) & "',[DueMonth] = '" & SqlText(sprNotificationSetting_Sheet1.Cells(i, 4).Text) & "',[MsgDisplay] = '" & SqlText(sprNotificationSetting_Sheet1.Cells(i, 5).Text) & "',[DaysBeforeNotify] = '" & SqlText(sprNotificationSetting_Sheet1.Cells(i, 6).Text) & "',[MsgStatus] = '" & SqlText(sprNotificationSetting_Sheet1.Cells(i, 7).Text) & "' WHERE RowId=" & sprNotificationSetting_Sheet1.Cells(i, 0).Value.ToString & ""
                RunSql(sql)
            Else
                Dim sql As String = "INSERT INTO NotificationsDetails ([AY], [ReturnType], [Particulars], [DueDate],[DueMonth], [MsgDisplay], [DaysBeforeNotify], [MsgStatus]) VALUES('" & SqlText(cboAY.Text) & "', '" & SqlText(sprNotificationSetting_Sheet1.Cells(i, 1).Text) & "', '" & SqlText(sprNotificationSetting_Sheet1.Cells(i, 2).Text) & "', '" & SqlText(sprNotificationSetting_Sheet1.Cells(i, 3).Text) & "', '" & SqlText(sprNotificationSetting_Sheet1.Cells(i, 4).Text) & "', '" & SqlText(sprNotificationSetting_Sheet1.Cells(i, 5).Text) & "', '" & SqlText(sprNotificationSetting_Sheet1.Cells(i, 6).Text) & "', '" & SqlText(sprNotificationSetting_Sheet1.Cells(i, 7).Text) & "')"
                RunSql(sql)
            End If
        Next
        ' Reloading puts the new RowIds into column 0, so a second save updates these rows instead
        ' of inserting them again.
        LoadNotificationSetting()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
