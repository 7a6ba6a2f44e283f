' Reads the current user's ODBC data sources from the registry, opens a connection to a matching
' source and lists its companies in a spreadsheet grid inside a group box. Other handlers expand
' or collapse grouped rows in a second grid, search a tree view recursively and fill balance-sheet
' or profit-and-loss views. The expand and collapse handlers share the blnMaximised flag. The
' report handlers first clear the shared sheet on frmBalanceSheet_PL, then pick a populate routine
' by intPANStatusType.
Imports System.Data.Odbc
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Linq
Imports FarPoint.Win.Spread
Imports Microsoft.Win32

Partial Public Class frmodbc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turns every "+" marker in column 0 into "-" and shows each non-empty row, so every group
    ''' appears open.
    ''' </summary>
    Private Sub btnExpand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExpand.Click
        Dim intRowCount As Short

        For intRowCount = 0 To sprTB_Sheet1.NonEmptyRowCount - 1
            If sprTB_Sheet1.Cells(intRowCount, 0).Text = "+" Then
                sprTB_Sheet1.Cells(intRowCount, 0).Text = "-"
            End If
            sprTB_Sheet1.Rows(intRowCount).Visible = True
        Next
        blnMaximised = True
    End Sub

    ''' <summary>
    ''' Rows whose first cell holds a marker act as group headers: they stay visible and show "+".
    ''' All other rows are hidden. For example, column 0 holding "+", "", "-", "" leaves rows 0 and
    ''' 2 visible, both showing "+".
    ''' </summary>
    Private Sub btnCollapse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCollapse.Click
        Dim intRowCount As Short

        For intRowCount = 0 To sprTB_Sheet1.NonEmptyRowCount - 1
            If sprTB_Sheet1.Cells(intRowCount, 0).Text = "-" Or sprTB_Sheet1.Cells(intRowCount, 0).Text = "+" Then
                sprTB_Sheet1.Cells(intRowCount, 0).Text = "+"
            Else
                sprTB_Sheet1.Rows(intRowCount).Visible = False
            End If
        Next
        blnMaximised = False
    End Sub

    ''' <summary>
    ''' Finds a matching data source, opens a connection to it, then runs one query. Each returned
    ''' company becomes a grid row holding its name, year start, year end, port and database name.
    ''' </summary>
    Private Sub btnShowCompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowCompany.Click
        On Error GoTo Err_Handler
        Dim TallyPort As String = ""
        Dim TallyDriver As String = ""
        Dim CompanyName() As String
        Dim n As Integer
        Dim intMaxCount As Integer
        Dim i As Integer
        Dim intRowCount As Short

        Dim ODR_PL_REG As RegistryKey
        Dim DtTB As DataTable
        Dim drTB As DataRow
        Dim OD_DataAdap As OdbcDataAdapter

        ' Under this key, each value name is a user data source name, so matching on those names
        ' picks the source whose port and driver are then read.
        ODR_PL_REG = Registry.CurrentUser.OpenSubKey("software\odbc\odbc.ini\odbc data sources")
        CompanyName = ODR_PL_REG.GetValueNames ' this function will fetch name of keys
        n = ODR_PL_REG.ValueCount             ' get the count of name of keys
        For intMaxCount = 0 To n - 1          ' now we have to get the values from keys one by one
            If UCase(CompanyName(intMaxCount)).Contains("TALLY") Then
                TallyPort = RegistryAccess.GetKeyValue("software\odbc\odbc.ini\" & CompanyName(intMaxCount).ToString, "Port")
                TallyDriver = RegistryAccess.GetKeyValue("software\odbc\odbc.ini\" & CompanyName(intMaxCount).ToString, "Driver")
                ' The DSN name is a fixed prefix plus the trimmed port, so a port value of " 9001"
                ' targets the DSN ending in "_9001".
                cn = New OdbcConnection("dsn=TallyODBC_" & Trim(TallyPort))
                If cn.State = ConnectionState.Closed Then
                    cn.Open()
                Else
                    Exit For
                End If
            End If
        Next

        ' When no matching source was found, port 9000 and its DSN are used instead.
        If TallyPort = "" Then
            TallyPort = 9000
            cn = New OdbcConnection("dsn=TallyODBC_9000")
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
        End If
        StrSql = "SELECT Company.`$BasicCompanyFormalName`, Company.`$_ThisYearBeg`, Company.`$_ThisYearEnd`, Company.`$_DBName`,Company.`$_Name` FROM Pelmetia.TallyUser.Company Company ORDER BY Company.`$_DBName`"
        DtTB = New DataTable
        If cn.State <> ConnectionState.Open Then
            cn.Open()
        End If

        OD_DataAdap = New OdbcDataAdapter(StrSql, cn)
        OD_DataAdap.Fill(DtTB)

        For i = 0 To DtTB.Rows.Count - 1
            drTB = DtTB.Rows(i)
            ' Rows already holding data are overwritten from row 0 onward, and the sheet grows
            ' only past them. With three filled rows, rows 0 to 2 are reused and the fourth
            ' company adds a row.
            If Not intRowCount < sprCompanyList_Sheet1.NonEmptyRowCount Then
                sprCompanyList_Sheet1.RowCount += 1
            End If
            sprCompanyList_Sheet1.Cells(intRowCount, 0).Text = drTB.Item("Company.`$BasicCompanyFormalName`").ToString
            ' CDate parses the stored text and Format writes it as day/month/year. Text that
            ' cannot be parsed raises an error that goes to Err_Handler.
            sprCompanyList_Sheet1.Cells(intRowCount, 1).Text = Format(CDate(drTB.Item("Company.`$_ThisYearBeg`").ToString), "dd/MM/yyyy")
            sprCompanyList_Sheet1.Cells(intRowCount, 2).Text = Format(CDate(drTB.Item("Company.`$_ThisYearEnd`").ToString), "dd/MM/yyyy")
            ' Each row gets the same port, the one used for this connection.
            sprCompanyList_Sheet1.Cells(intRowCount, 3).Text = TallyPort
            sprCompanyList_Sheet1.Cells(intRowCount, 4).Text = drTB.Item("Company.`$_DBName`").ToString
            intRowCount = intRowCount + 1
        Next
        cn.Close()
        ' A grid that is still empty after the fill means no company was returned, so the group
        ' box stays hidden.
        If sprCompanyList_Sheet1.NonEmptyRowCount = 0 Then
            ShowMessage("Tally S/w is not running in this PC. Please open 'Tally' S/w after that click here.")
            Exit Sub
        End If
        grbCompany.Visible = True
        grbCompany.Location = New Point(30, 41)
        grbCompany.Size = New Point(822, 250)
Exit_Handler:
        Exit Sub
Err_Handler:
        ' For error number 5, only the description is shown. Any other error is logged and
        ' reported, and then the method resumes at Exit_Handler.
        If Err.Number = 5 Then
            MsgBox(Err.Description & " from Tally.")
        Else
            Dim st As String = "frmODBC - btnShowCompany"
            LogError(st)
            ReportErrors()
            Resume Exit_Handler
        End If
    End Sub

    Private Sub btnCancle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancle.Click
        grbCompany.Visible = False
    End Sub

    ''' <summary>
    ''' Walks all descendants depth-first. Each node whose text exactly equals TextToFind is added
    ''' to NodesThatMatch and coloured green, and the tree view receives focus.
    ''' </summary>
    Private Sub RecursiveSearch(treeNode As TreeNode, TextToFind As String)
        For Each tnGrandChild As TreeNode In treeNode.Nodes
            If tnGrandChild.Text = TextToFind Then
                ' Add node to matching node collection
                NodesThatMatch.Add(tnGrandChild)
                tnGrandChild.BackColor = Color.Green

                tvBalanceSheet.Focus()

            End If
            ' Check this node's children
            RecursiveSearch(tnGrandChild, TextToFind)
        Next
    End Sub

    ''' <summary>
    ''' Clears earlier matches, then expands the top-level node whose key is TNode and that node's
    ''' first child, which must exist.
    ''' </summary>
    Private Function SearchTheTreeView(TV As TreeView, TNode As String, TextToFind As String) As TreeNode
        ' Clear collection of nodes matching search string
        NodesThatMatch.Clear()
        tvBalanceSheet.Nodes(TNode).Expand()
        tvBalanceSheet.Nodes(TNode).Nodes(0).Expand()
    End Function

    ''' <summary>
    ''' Clears the shared sheet, then fills it according to the PAN status type.
    ''' </summary>
    Private Sub btnBalanceSheet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBalanceSheet.Click
        frmBalanceSheet_PL.ClearSheetData()

        Select Case intPANStatusType
            Case PANStatusType.individual
                PopulateIndHufBalanceSheet()
            Case PANStatusType.company
            Case PANStatusType.firm
                PopulateFirmBalanceSheet()
        End Select
    End Sub

    ''' <summary>
    ''' Same flow as the balance sheet, with a profit-and-loss routine for each of the three status
    ''' types.
    ''' </summary>
    Private Sub btnProfitLoss_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProfitLoss.Click
        frmBalanceSheet_PL.ClearSheetData()
        Select Case intPANStatusType
            Case PANStatusType.individual
                PopulateIndHufPL()
            Case PANStatusType.company
                PopulateCompanyPL()
            Case PANStatusType.firm
                PopulateFirmPL()
        End Select
    End Sub

End Class
