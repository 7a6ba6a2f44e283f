''' <summary>
''' Plain list form for the screens whose own files are missing and that show or keep the rows of
''' one table for the current assessee: a grid filled from SelectSql (parameters @p0, @p1 ...),
''' and, where the screen keeps data, a Save that replaces those rows (the way the program saves
''' its Bank rows: delete for the assessee and year, then insert the grid's rows).
''' </summary>
Public Class frmDataGridBase
    Inherits System.Windows.Forms.Form

    Friend WithEvents grdData As System.Windows.Forms.DataGridView
    Friend WithEvents pnlButtons As System.Windows.Forms.Panel
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button

    ' Query that fills the grid, with its parameter values.
    Protected SelectSql As String = ""
    Protected SelectValues() As Object = New Object() {}
    ' Table that Save writes (empty: the grid is read-only). Save keeps AssesseeNo and AY.
    Protected SaveTable As String = ""

    Public Sub New()
        Me.grdData = New System.Windows.Forms.DataGridView()
        Me.pnlButtons = New System.Windows.Forms.Panel()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.grdData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdData.Name = "grdData"
        Me.btnSave.Location = New System.Drawing.Point(8, 6)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(90, 28)
        Me.btnSave.Text = "Save"
        Me.btnClose.Location = New System.Drawing.Point(106, 6)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(90, 28)
        Me.btnClose.Text = "Close"
        Me.pnlButtons.Controls.Add(Me.btnSave)
        Me.pnlButtons.Controls.Add(Me.btnClose)
        Me.pnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlButtons.Size = New System.Drawing.Size(800, 40)
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.grdData)
        Me.Controls.Add(Me.pnlButtons)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    End Sub

    Protected Overridable Sub PrepareQuery()
    End Sub

    Private Sub frmDataGridBase_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadRows()
    End Sub

    Protected Sub LoadRows()
        PrepareQuery()
        Dim dt As DataTable = GetTableParams(SelectSql, SelectValues)
        If dt Is Nothing Then dt = New DataTable
        btnSave.Visible = (SaveTable <> "")
        grdData.ReadOnly = (SaveTable = "")
        grdData.AllowUserToAddRows = (SaveTable <> "")
        grdData.DataSource = dt
        If SaveTable <> "" Then
            For Each strKey As String In New String() {"AssesseeNo", "AY"}
                If grdData.Columns.Contains(strKey) Then grdData.Columns(strKey).Visible = False
            Next
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        grdData.EndEdit()
        Dim dtGrid As DataTable = CType(grdData.DataSource, DataTable)
        RunSqlParams("Delete from " & SaveTable & " where AssesseeNo=@p0 and AY=@p1", intAssesseeNo, strAY)
        StrSql = "select * from " & SaveTable & " where AssesseeNo=" & intAssesseeNo.ToString
        Dim dtSave As DataTable = GetTable(StrSql)
        For Each drGrid As DataRow In dtGrid.Rows
            If drGrid.RowState = DataRowState.Deleted Then Continue For
            Dim dr As DataRow = dtSave.NewRow
            For Each col As DataColumn In dtGrid.Columns
                If dtSave.Columns.Contains(col.ColumnName) AndAlso Not dtSave.Columns(col.ColumnName).AutoIncrement Then dr(col.ColumnName) = drGrid(col)
            Next
            dr("AssesseeNo") = intAssesseeNo
            dr("AY") = strAY
            dtSave.Rows.Add(dr)
        Next
        UpdateDataSet(StrSql, dtSave)
        LoadRows()
        ShowMessage("Data Saved Successfully")
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class

''' <summary>Capital gain rows of the previous year (frmCapitalGain's previous-year button).</summary>
Public Class CGPYDetails
    Inherits frmDataGridBase
    Protected Overrides Sub PrepareQuery()
        Me.Text = "Capital Gain Details AY-" & strPrevAY
        SelectSql = "Select * From CapitalGain where AssesseeNo=@p0 And AY=@p1"
        SelectValues = New Object() {intAssesseeNo, strPrevAY}
    End Sub
End Class

''' <summary>Books of account (business) of the previous year (frmBusiness's previous-year button).</summary>
Public Class BPPYDetails
    Inherits frmDataGridBase
    Protected Overrides Sub PrepareQuery()
        Me.Text = "Business Details AY-" & strPrevAY
        SelectSql = "Select * From BookAccountDetails where AssesseeNo=@p0 And AY=@p1"
        SelectValues = New Object() {intAssesseeNo, strPrevAY}
    End Sub
End Class

''' <summary>GST returns of the business for the year (frmBusiness's GST button).</summary>
Public Class frmGST
    Inherits frmDataGridBase
    Protected Overrides Sub PrepareQuery()
        Me.Text = "GST Details - A.Y. " & strAY & " - " & strAssesseeName
        SelectSql = "Select * From GSTDetails where AssesseeNo=@p0 And AY=@p1 order by RowNo"
        SelectValues = New Object() {intAssesseeNo, strAY}
        SaveTable = "GSTDetails"
    End Sub
End Class

''' <summary>Enclosures to the return for the year (frmTaxDetail's enclosure picture).</summary>
Public Class frmEncloser
    Inherits frmDataGridBase
    Protected Overrides Sub PrepareQuery()
        Me.Text = "Enclosures - A.Y. " & strAY & " - " & strAssesseeName
        SelectSql = "Select * From Enclosure where AssesseeNo=@p0 And AY=@p1"
        SelectValues = New Object() {intAssesseeNo, strAY}
        SaveTable = "Enclosure"
    End Sub
End Class

''' <summary>Work status kept per assessee and year (the hub's custom work status button).</summary>
Public Class frmCustomWorkstatus
    Inherits frmDataGridBase
    Protected Overrides Sub PrepareQuery()
        Me.Text = "Custom Work Status - A.Y. " & strAY & " - " & strAssesseeName
        SelectSql = "Select * From CustomWorkStatus where AssesseeNo=@p0 And AY=@p1"
        SelectValues = New Object() {intAssesseeNo, strAY}
        SaveTable = "CustomWorkStatus"
    End Sub
End Class

''' <summary>Bank accounts that stand under more than one assessee (frmReport, item 15).</summary>
Public Class frmDuplicateBank
    Inherits frmDataGridBase
    Protected Overrides Sub PrepareQuery()
        Me.Text = "Duplicate Bank Accounts"
        SelectSql = "Select b.AccountNumber, b.IFSCCode, b.BankName, a.AssesseeName, a.PAN From Bank b inner join AssesseeInfo a on a.AssesseeNo=b.AssesseeNo where b.AccountNumber in (select AccountNumber from Bank where AccountNumber<>'' group by AccountNumber having count(distinct AssesseeNo)>1) order by b.AccountNumber"
    End Sub
End Class

''' <summary>Addresses and contacts of the assessees (the hub's client address report).</summary>
Public Class frmClientAddressDetails
    Inherits frmDataGridBase
    Protected Overrides Sub PrepareQuery()
        Me.Text = "Client Address Details"
        SelectSql = "Select AssesseeName, PAN, PAFlat, PAPremises, PARoad, PAArea, PATown, PADistrict, PAState, PAPin, PAMobileNo, eFileMail From AssesseeInfo order by AssesseeName"
    End Sub
End Class
