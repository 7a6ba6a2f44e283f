' Drives a tax-return entry form for business other details. On load it titles the window with the
' assessment year and assessee, then shows the business panel. It styles the panels and buttons
' and attaches state, country and auditor drop-down lists to grid columns before data is loaded.
' Alt+C, Alt+S and Escape go to the same close and save routines as the toolbar.
' VisibleSelectedPanel acts as a tab switcher over the panels inside pnlDetails. The key-person
' handler rebuilds its name list from assessee records each time it runs.
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports RestSharp
Imports Newtonsoft.Json
Imports System.Web
Imports Newtonsoft.Json.Schema
Imports Newtonsoft.Json.Linq
Imports System.Drawing.Printing
Imports System.IO.Directory
Imports System.DBNull
Imports WindowsApplication1.ClsConnection

Partial Public Class frmBusinessOtherDetails
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Alt+C and Alt+S call the toolbar click handlers directly, passing the KeyEventArgs on as
    ''' plain EventArgs.
    ''' </summary>
    Private Sub frmBusinessOtherDetails_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.Alt = True AndAlso e.KeyCode = Keys.C Then
            Call TsbClose_Click(sender, e)
        ElseIf e.Alt = True AndAlso e.KeyCode = Keys.S Then
            Call TsbSave_Click(sender, e)
        ElseIf e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
    Private Sub frmBusinessOtherDetails_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ''Pre-requisites
        Me.Text = "TaxPro IT - Business Other Details - A.Y. " & strAY & " - " & strAssesseeName & " (" & strAssesseeStatus & " )"
        ' The business panel is shown first, and DefaultSetting runs before LoadData, so the combo
        ' cell types already exist when data is written into the grids.
        VisibleSelectedPanel(pnlBusinessOI)

        Call DefaultSetting()

        Call LoadData()

        Call LoadAuditorDetails()

        ' Val returns 0 for blank or non-numeric text, so row 26 is hidden both when the amount is
        ' zero and when the cell is empty.
        If Val(sprBusinessOI_Sheet1.Cells(26, 1).Value) = 0 Then
            sprBusinessOI_Sheet1.Rows(26).Visible = False
        End If
    End Sub
    Private Sub DefaultSetting()
        TextBackColor(pnlDetails)
        TextBackColor(pnlQuantitativeDetails)
        TextBackColor(pnlAuditorDtails)

        TextBackColor(pnlBusinessOrganisation)
        TextBackColor(pnlKeyPersons)
        TextBackColor(pnlShareholderInfo)

        TextBackColor(TabPage8)

        TextBackColor(pnlTop)
        TextBackColor(TabPage9)
        TextBackColor(TabPage4)

        MouseLeaveEvent(btnCopyHoldingDetails)
        MouseLeaveEvent(btnCopyShare)
        MouseLeaveEvent(btnCopyKeyPerson)
        MouseLeaveEvent(btnCopyHoldingDetails)
        MouseLeaveEvent(btnCopyHolding)
        MouseLeaveEvent(btnCopyQDetails)

        SetSpreadAlternatingRowColor(sprBusinessOI_Sheet1)
        ''1.Add Combo For State - Shareholder Info tab
        Dim ctCombo As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        ' The same combo instance serves as the state list for every grid column below, so
        ' changing its settings here changes all of them.
        ctCombo.Items = arrStateList
        ctCombo.AutoSearch = FarPoint.Win.AutoSearch.SingleCharacter
        ctCombo.MaxDrop = 15
        ctCombo.ListWidth = 0
        sprShareholderInfo_Sheet1.Columns(3).CellType = ctCombo

        ''KeyPerson Tab State Combo
        sprKeyPersons_Sheet1.Columns(6).CellType = ctCombo
        ''Holding State Combo
        sprHolding_Sheet1.Columns(4).CellType = ctCombo
        ''Subsidiary State Combo
        sprSubsidiary_Sheet1.Columns(4).CellType = ctCombo
        ''Amalgamated State Combo
        sprAmalgamatedCpy_Sheet1.Columns(4).CellType = ctCombo
        ''Amalgamatinging State Combo
        sprAmalgamatingDetails_Sheet1.Columns(4).CellType = ctCombo
        ''Demerged State Combo
        sprDemergedCpy_Sheet1.Columns(4).CellType = ctCombo
        ''Resulting State Combo
        sprResultingCpy_Sheet1.Columns(4).CellType = ctCombo
        ''Ownership Ship Combo
        sprOwnership_Sheet1.Columns(4).CellType = ctCombo
        ''ImmediateParentDetails - Third Party
        sprFrnCompImmediatePrntCompDtls_Sheet1.Columns(4).CellType = ctCombo
        ''ultimateParentComp - Third Party
        sprFrnCompUltimatePrntCompDtls_Sheet1.Columns(4).CellType = ctCombo

        ''2.Add Combo For Country - Shareholder Info tab
        Dim ctCombo1 As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim objError As New ClsError
        ' Country lists are not editable, so users can only pick one of the listed countries.
        ctCombo1.Items = objError.arrCountryList
        ctCombo1.ListWidth = 0
        ctCombo1.ListOffset = 0
        ctCombo1.MaxDrop = 20
        ctCombo1.Editable = False
        ''KeyPerson
        sprKeyPersons_Sheet1.Columns(8).CellType = ctCombo1
        sprShareholderInfo_Sheet1.Columns(7).CellType = ctCombo1
        ''Holding Info Country
        sprHolding_Sheet1.Columns(7).CellType = ctCombo1
        ''Subsidiary Info Country
        sprSubsidiary_Sheet1.Columns(7).CellType = ctCombo1
        ''Ownership Country
        sprOwnership_Sheet1.Columns(7).CellType = ctCombo1
        ''ImmediateParentDetails - Third Party
        sprFrnCompImmediatePrntCompDtls_Sheet1.Columns(5).CellType = ctCombo1
        ''ultimatePerentDetails - Third Party
        sprFrnCompUltimatePrntCompDtls_Sheet1.Columns(5).CellType = ctCombo1
        ''ImmediateParentDetails - Other Country
        sprFrnCompImmediatePrntCompDtls_Sheet1.Columns(8).CellType = ctCombo1
        ''ultimatePerentDetails - Other Country
        sprFrnCompUltimatePrntCompDtls_Sheet1.Columns(8).CellType = ctCombo1

        '' From AY 2019-20, Schedule FD rows in Business Other Details.
        If strAY >= "2019-20" Then
            ' The AY test is a text comparison, which works because the text has a fixed year
            ' format: "2020-21" sorts after "2019-20" character by character. In those years rows
            ' 27 to 31 are relabelled for Schedule FD, and rows 32 and 33 are hidden.
            sprBusinessOI_Sheet1.Cells(27, 0).Text = "Schedule FD - Break-up of payments/receipts in Foreign currency"
            sprBusinessOI_Sheet1.Cells(28, 0).Text = "Payments made during the year on capital account"
            sprBusinessOI_Sheet1.Cells(29, 0).Text = "Payments made during the year on revenue account"
            sprBusinessOI_Sheet1.Cells(30, 0).Text = "Receipts during the year on capital account"
            sprBusinessOI_Sheet1.Cells(31, 0).Text = "Receipts during the year on revenue account"
            sprBusinessOI_Sheet1.Rows(32).Visible = False
            sprBusinessOI_Sheet1.Rows(33).Visible = False
        End If
        ' strFormStatus is held as text, so only the exact string "True" gives a normal-sized
        ' window.
        If strFormStatus = "True" Then
            Me.WindowState = FormWindowState.Normal
        Else
            Me.WindowState = FormWindowState.Maximized
        End If
    End Sub

    Private Sub VisibleSelectedPanel(ByRef PanelControl As Panel)
        ' Only direct Panel children of pnlDetails are considered, and they are matched by Name.
        ' The match is docked to fill, shown and brought to front, and every other panel is
        ' undocked and hidden.
        For Each pnl As Control In pnlDetails.Controls
            If TypeOf pnl Is Panel Then
                If CType(pnl, Panel).Name = PanelControl.Name Then
                    CType(pnl, Panel).Dock = DockStyle.Fill
                    CType(pnl, Panel).Visible = True
                    CType(pnl, Panel).BringToFront()
                    For Each SpreadCtrl As Control In pnl.Controls
                        If TypeOf SpreadCtrl Is FarPoint.Win.Spread.FpSpread Then
                            ' These three grids keep their own colouring. Every other grid in the
                            ' shown panel gets alternating row colours applied again each time the
                            ' panel is selected.
                            If SpreadCtrl.Name = "sprBusinessOI" OrElse SpreadCtrl.Name = "sprAuditorDetails" OrElse SpreadCtrl.Name = "sprNatureOFCompany" Then
                                Continue For
                            Else
                                SetSpreadAlternatingRowColor(CType(SpreadCtrl, FarPoint.Win.Spread.FpSpread).ActiveSheet)
                            End If
                        End If
                    Next SpreadCtrl
                Else
                    CType(pnl, Panel).Dock = DockStyle.None
                    CType(pnl, Panel).Visible = False
                End If
            End If
        Next
    End Sub
    Private Sub LoadAuditorDetails()
        On Error GoTo Err1
        Dim AuditorName() As String, i As Integer, cmb As FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim arDataView As DataTable
        If blnIsMySql = False Then
            ' Each Auditor row in Master becomes one pipe-delimited string: name parts, then
            ' col11, Col5, Col4, Col12 and col20. The SQL Server branch puts spaces between the
            ' name parts and wraps the first three in ISNULL; the MySQL branch uses CONCAT with no
            ' spaces.
            StrSql = "SELECT (col1 + ' ' + ISNULL(col2,'') + ' ' + ISNULL(col3,'') + '|' + ISNULL(col11,''))+ '|' +Col5+ '|' +Col4+ '|' +Col12+ '|' +col20 FROM Master WHERE Description = 'Auditor'"
        Else
            StrSql = "select CONCAT (col1 , col2, col3,'|' , col11, '|' ,Col5, '|' ,Col4, '|' ,Col12, '|' ,col20) FROM Master WHERE Description = 'Auditor'"
        End If
        arDataView = GetTable(StrSql)
        ' With no auditor rows the upper bound is -1, which gives an empty array, so the loop is
        ' skipped and the combo has no items.
        ReDim AuditorName(arDataView.Rows.Count - 1)
        For i = 0 To arDataView.Rows.Count - 1
            AuditorName(i) = arDataView.Rows(i).Item(0).ToString
        Next
        cmb = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        cmb.ListWidth = 0
        cmb.MaxDrop = 10
        cmb.Items = AuditorName
        ' The auditor list is attached to the single cell at row 4, column 1, not to a whole
        ' column.
        sprAuditorDetails_Sheet1.Cells(4, 1).CellType = cmb
' Both the normal path and the error path (through Resume Err) reach this label, so the connection
' for the active backend is closed in either case.
Err:
        If blnIsMySql = False Then
            cnTPIT.Close()
        Else
            cnTPITMysql.Close()
        End If
        Exit Sub
Err1:
        ' The error is reported and logged under this method's name before control resumes at the
        ' close step.
        ReportErrors()
        LogError("LoadAuditorDetails - frmBusinessOtherDetails")
        Resume Err
    End Sub
    Private Sub btnKeyPerson_Click(sender As Object, e As EventArgs)
        VisibleSelectedPanel(pnlKeyPersons)
        sprKeyPersons.Focus()
        sprKeyPersons_Sheet1.SetActiveCell(0, 0)
        Dim cmb As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim dtData As New DataTable
        ' The list is rebuilt from Individual assessees on each click and shown as "Name | PAN" in
        ' column 0. It is editable, so a name not in the list can still be typed.
        StrSql = "Select AssesseeName,PAN from AssesseeInfo where status='Individual'"
        dtData = GetTable(StrSql)
        ' A zero-row result gives a bound of -1 and an empty list.
        Dim arList(dtData.Rows.Count - 1) As String
        For i As Short = 0 To dtData.Rows.Count - 1
            arList(i) = dtData.Rows(i).Item("AssesseeName").ToString & " | " & dtData.Rows(i).Item("PAN").ToString
        Next
        cmb.Items = arList
        cmb.ListOffset = 0
        cmb.ListWidth = 0
        cmb.MaxDrop = 10
        cmb.Editable = True
        sprKeyPersons_Sheet1.Columns(0).CellType = cmb
    End Sub

    Private Sub TsbClose_Click(sender As Object, e As EventArgs) Handles TsbClose.Click
        Me.Close()
    End Sub

    Private Sub ButtonMouseHover(sender As Object, e As EventArgs) Handles btnCopyHoldingDetails.MouseHover
        Dim objButton As Button
        ' The cast throws InvalidCastException if the event source is not a Button; these handlers
        ' are wired only to btnCopyHoldingDetails.
        objButton = CType(sender, Button)
        MouseHoverEvent(objButton)
        sender = objButton
    End Sub
    Private Sub ButtonMouseLeave(sender As Object, e As EventArgs) Handles btnCopyHoldingDetails.MouseLeave
        Dim objButton As Button
        objButton = CType(sender, Button)
        MouseLeaveEvent(objButton)
        sender = objButton
    End Sub
End Class
