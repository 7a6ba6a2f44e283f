' Event handlers for the grids of a business-details form: they map Enter to Tab or F4, split
' pipe-delimited combo choices into neighbouring cells, keep computed cells up to date, and copy
' last year's shareholder, holding and subsidiary rows. Several handlers use module-level state
' from the imported modules: strSql, strAY, strPrevAY, intAssesseeNo, dblCessRate, activeSpread,
' and the blnIsMySql flag, which chooses between the SQL Server connection cnTPIT and the MySQL
' connection cnTPITMysql. Many combo close-ups end with a SendKeys Tab, so once a choice is made,
' focus moves to the next cell.
Imports WindowsApplication1.BriteRexMain
Imports WindowsApplication1.SpreadOperations
Imports WindowsApplication1.Connect
Imports WindowsApplication1.ClsError
Imports FarPoint.Win.Spread
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient


Partial Public Class frmBusinessOtherDetails
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sheet of the DDT grid. sprDDTDetails_Change reads and writes it by row, using columns 1 and
    ''' 3 to 12.
    ''' </summary>
    Friend WithEvents sprDDTDetails_Sheet1 As FarPoint.Win.Spread.SheetView

    ''' <summary>
    ''' Cell (4,1) holds a pipe-delimited choice, and its first six parts go to rows 5 to 8, 11 and
    ''' 12 of column 1; for example "A|B|C|D|E|F" puts A in row 5 and F in row 12. With fewer than
    ''' six parts, the Split index fails and control jumps to L1. The cells written before that
    ''' failure keep their new text.
    ''' </summary>
    Private Sub sprAuditorDetails_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprAuditorDetails.ComboCloseUp
        On Error GoTo L1
        ' A blank choice leaves by Exit Sub before L0, so no cell changes and no connection is
        ' closed.
        If sprAuditorDetails_Sheet1.Cells(4, 1).Text.Trim = "" Then Exit Sub
        sprAuditorDetails_Sheet1.Cells(5, 1).Text = sprAuditorDetails_Sheet1.Cells(4, 1).Text.Split("|")(0)
        sprAuditorDetails_Sheet1.Cells(6, 1).Text = sprAuditorDetails_Sheet1.Cells(4, 1).Text.Split("|")(1)
        sprAuditorDetails_Sheet1.Cells(7, 1).Text = sprAuditorDetails_Sheet1.Cells(4, 1).Text.Split("|")(2)
        sprAuditorDetails_Sheet1.Cells(8, 1).Text = sprAuditorDetails_Sheet1.Cells(4, 1).Text.Split("|")(3)
        sprAuditorDetails_Sheet1.Cells(11, 1).Text = sprAuditorDetails_Sheet1.Cells(4, 1).Text.Split("|")(4)
        sprAuditorDetails_Sheet1.Cells(12, 1).Text = sprAuditorDetails_Sheet1.Cells(4, 1).Text.Split("|")(5)

        SendKeys.Send("{Tab}")

' Reached after success and, through Resume L0, after an error. It closes the connection that
' blnIsMySql selects.
L0:
        If blnIsMySql = False Then
            cnTPIT.Close()
        Else
            cnTPITMysql.Close()
        End If
        Exit Sub
' Shows and logs the error, then resumes at L0 so the connection is still closed.
L1:
        ReportErrors()
        LogError("LoadAuditorDetails - frmBusinessOtherDetails")
        Resume L0
    End Sub

    Private Sub CopyPYBusinessFromMSAccess()

    End Sub

    ''' <summary>
    ''' AdvanceNext is true when the user moves forward past the grid's last cell. A row is added,
    ''' activeSpread is set to this grid before the row colours are reapplied, and the viewport's
    ''' top row becomes the new last row so it is visible.
    ''' </summary>
    Private Sub sprAuditSec_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprAuditSec.Advance
        If e.AdvanceNext Then
            sprAuditSec_Sheet1.RowCount += 1
            activeSpread = sprAuditSec
            Call SetSpreadAlternatingRowColor(sprAuditSec.ActiveSheet)
            sprAuditSec.SetViewportTopRow(0, 0, sprAuditSec.ActiveSheet.RowCount - 1)
        End If
    End Sub

    ''' <summary>
    ''' Recomputes two totals in column 1 on every change: row 15 sums rows 10 to 14, and row 25
    ''' sums rows 17 to 24. Val turns blank or non-numeric text into 0 and reads only a leading
    ''' number, so 100, 200, "", "50abc" and "x" total 350.
    ''' </summary>
    Private Sub sprBusinessOI_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprBusinessOI.Change
        sprBusinessOI_Sheet1.Cells(15, 1).Value = Val(sprBusinessOI_Sheet1.Cells(10, 1).Value) + Val(sprBusinessOI_Sheet1.Cells(11, 1).Value) + Val(sprBusinessOI_Sheet1.Cells(12, 1).Value) + Val(sprBusinessOI_Sheet1.Cells(13, 1).Value) + Val(sprBusinessOI_Sheet1.Cells(14, 1).Value)
        sprBusinessOI_Sheet1.Cells(25, 1).Value = Val(sprBusinessOI_Sheet1.Cells(17, 1).Value) + Val(sprBusinessOI_Sheet1.Cells(18, 1).Value) + Val(sprBusinessOI_Sheet1.Cells(19, 1).Value) + Val(sprBusinessOI_Sheet1.Cells(20, 1).Value) + Val(sprBusinessOI_Sheet1.Cells(21, 1).Value) + Val(sprBusinessOI_Sheet1.Cells(22, 1).Value) + Val(sprBusinessOI_Sheet1.Cells(23, 1).Value) + Val(sprBusinessOI_Sheet1.Cells(24, 1).Value)
    End Sub

    Private Sub sprBusinessOI_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprBusinessOI.ComboCloseUp
        SendKeys.Send("{Tab}")
    End Sub

    ''' <summary>
    ''' Enter on rows 0, 4 and 5 sends F4 instead of Tab. The ComboCloseUp handler above then sends
    ''' Tab once the list closes.
    ''' </summary>
    Private Sub sprBusinessOI_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprBusinessOI.KeyDown
        If e.KeyCode = Keys.Enter Then
            Select Case sprBusinessOI_Sheet1.ActiveRowIndex
                Case 0, 4, 5
                    SendKeys.Send("{F4}")
                Case Else
                    SendKeys.Send("{Tab}")
            End Select

        End If
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub sprTrading_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprTrading.ComboCloseUp
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub sprRawManufacturing_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprRawManufacturing.ComboCloseUp
        SendKeys.Send("{Tab}")
    End Sub

    ''' <summary>
    ''' Here the choice is made by column, not by row: Enter on column 1 sends F4, and any other
    ''' column gets Tab.
    ''' </summary>
    Private Sub sprFinishedManufacturing_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprFinishedManufacturing.KeyDown
        If e.KeyCode = Keys.Enter Then
            Select Case sprFinishedManufacturing_Sheet1.ActiveColumnIndex
                Case 1
                    SendKeys.Send("{F4}")
                Case Else
                    SendKeys.Send("{Tab}")
            End Select
        End If
    End Sub

    Private Sub sprFinishedManufacturing_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprFinishedManufacturing.ComboCloseUp
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub sprHolding_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprHolding.ComboCloseUp
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub sprSubsidiary_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSubsidiary.ComboCloseUp
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub sprBBSDetails_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprBBSDetails.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' Column 0 can hold a "name | PAN" choice. It is split into a name for column 0 and a PAN for
    ''' column 1, and the PAN is then looked up in AssesseeInfo. Text without "|" skips both the
    ''' split and the lookup.
    ''' </summary>
    Private Sub sprKeyPersons_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprKeyPersons.ComboCloseUp
        Dim strName As String
        strName = sprKeyPersons_Sheet1.Cells(e.Row, 0).Text
        If strName.Contains("|") Then
            sprKeyPersons_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strName, "|")(0))
            sprKeyPersons_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strName, "|")(1))

            ' The PAN is passed as a parameter, not joined into the SQL. The connection is opened
            ' if needed and left open afterwards.
            strSql = "SELECT PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,AadharNo FROM AssesseeInfo WHERE PAN=@PAN"
            If blnIsMySql = False Then
                If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
                Dim cmd As New SqlCommand(strSql, cnTPIT)
                cmd.Parameters.AddWithValue("@PAN", sprKeyPersons_Sheet1.Cells(e.Row, 1).Text)
                Dim dr As SqlDataReader = cmd.ExecuteReader()
                ' Only the first matching row is read. With no match, columns 4 to 9 keep their
                ' current text.
                If dr.HasRows() Then
                    dr.Read()
                    ' Five address parts are joined with single spaces. Trim removes only the
                    ' outer spaces, so an empty middle part leaves two spaces in a row.
                    sprKeyPersons_Sheet1.Cells(e.Row, 4).Text = Trim(dr("PAFlat").ToString + " " + dr("PAPremises").ToString + " " + dr("PARoad").ToString + " " + dr("PAArea").ToString + " " + dr("PATown").ToString)
                    sprKeyPersons_Sheet1.Cells(e.Row, 5).Text = dr("PADistrict").ToString
                    sprKeyPersons_Sheet1.Cells(e.Row, 6).Text = dr("PAState").ToString
                    sprKeyPersons_Sheet1.Cells(e.Row, 7).Text = dr("PAPin").ToString
                    ' Column 8 gets fixed text and is not filled from the query.
                    sprKeyPersons_Sheet1.Cells(e.Row, 8).Text = "India-91"
                    sprKeyPersons_Sheet1.Cells(e.Row, 9).Text = dr("AadharNo").ToString
                End If
                ' The reader is closed here so that the shared connection is free for later
                ' commands.
                dr.Close()
            Else
                If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                Dim cmd As New MySqlCommand(strSql, cnTPITMysql)
                cmd.Parameters.AddWithValue("@PAN", sprKeyPersons_Sheet1.Cells(e.Row, 1).Text)
                Dim dr As MySqlDataReader = cmd.ExecuteReader()
                If dr.HasRows() Then
                    dr.Read()
                    sprKeyPersons_Sheet1.Cells(e.Row, 4).Text = Trim(dr("PAFlat").ToString + " " + dr("PAPremises").ToString + " " + dr("PARoad").ToString + " " + dr("PAArea").ToString + " " + dr("PATown").ToString)
                    sprKeyPersons_Sheet1.Cells(e.Row, 5).Text = dr("PADistrict").ToString
                    sprKeyPersons_Sheet1.Cells(e.Row, 6).Text = dr("PAState").ToString
                    sprKeyPersons_Sheet1.Cells(e.Row, 7).Text = dr("PAPin").ToString
                    sprKeyPersons_Sheet1.Cells(e.Row, 8).Text = "India-91"
                    sprKeyPersons_Sheet1.Cells(e.Row, 9).Text = dr("AadharNo").ToString
                End If
                dr.Close()
            End If
        End If

        ' After a close-up in column 0, two Tabs skip column 1, which was just filled with the
        ' PAN.
        If e.Column = 0 Then
            SendKeys.Send("{Tab}")
            SendKeys.Send("{Tab}")
        Else
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub sprShareholderInfo_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprShareholderInfo.ComboCloseUp
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub sprDDTPaymentDetails_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs)
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub sprDDTPaymentDetails_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs)
    End Sub

    ''' <summary>
    ''' On row 4, a combo whose Items is Nothing would open an empty list. Instead, the active cell
    ''' moves straight to row 5. The Cells cast expects that cell to be a combo box type.
    ''' </summary>
    Private Sub sprAuditorDetails_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprAuditorDetails.KeyDown
        If e.KeyCode = Keys.Enter Then
            Select Case sprAuditorDetails_Sheet1.ActiveRowIndex
                Case 4
                    If CType(sprAuditorDetails_Sheet1.Cells(sprAuditorDetails_Sheet1.ActiveRowIndex, 1).CellType, CellType.ComboBoxCellType).Items Is Nothing Then
                        sprAuditorDetails_Sheet1.SetActiveCell(5, 1)
                    Else
                        SendKeys.Send("{F4}")
                    End If
                Case Else
                    SendKeys.Send("{Tab}")
            End Select
        End If
    End Sub

    Private Sub sprAuditSec_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprAuditSec.ComboCloseUp
        SendKeys.Send("{Tab}")
    End Sub

    ''' <summary>
    ''' Enter on column 0 opens the list and Enter on column 1 moves on. In any other column, Enter
    ''' sends nothing.
    ''' </summary>
    Private Sub sprAuditSec_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprAuditSec.KeyDown
        If e.KeyCode = Keys.Enter Then
            Select Case sprAuditSec_Sheet1.ActiveColumnIndex
                Case 0
                    SendKeys.Send("{F4}")
                Case 1
                    SendKeys.Send("{Tab}")
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Fills one row's computed columns in order, and each step reads back the cell written just
    ''' before it. It has no Handles clause, so it runs only where attached with AddHandler or
    ''' called directly. Math.Round rounds halves to even, so 2.5 becomes 2.
    ''' </summary>
    Private Sub sprDDTDetails_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs)
        ' In auto mode, column 5 is only set when column 1 parses as a date; otherwise it keeps
        ' its old value. In manual mode, column 5 is set to column 3 minus column 4, without
        ' rounding.
        If chkDDTAuto.Checked = True Then
            If IsDate(sprDDTDetails_Sheet1.Cells(e.Row, 1).Text) = True Then
                ' The cutoff literal is parsed with the current culture's date format. For
                ' example, column 3 = 100000 and column 4 = 0 give 15000 on or before the cutoff
                ' and 17647 after it.
                If CDate(sprDDTDetails_Sheet1.Cells(e.Row, 1).Text) <= CDate("30/09/2014") Then
                    sprDDTDetails_Sheet1.Cells(e.Row, 5).Value = Math.Round((Val(sprDDTDetails_Sheet1.Cells(e.Row, 3).Value) - Val(sprDDTDetails_Sheet1.Cells(e.Row, 4).Value)) * 0.15)
                Else
                    sprDDTDetails_Sheet1.Cells(e.Row, 5).Value = Math.Round((Val(sprDDTDetails_Sheet1.Cells(e.Row, 3).Value) - Val(sprDDTDetails_Sheet1.Cells(e.Row, 4).Value)) * 0.17647)
                End If
            End If
        Else
            sprDDTDetails_Sheet1.Cells(e.Row, 5).Value = Val(sprDDTDetails_Sheet1.Cells(e.Row, 3).Value) - Val(sprDDTDetails_Sheet1.Cells(e.Row, 4).Value)
        End If

        ' Assessment years are compared as strings, which works for the fixed "yyyy-yy" form:
        ' "2017-18" takes the 0.12 branch and "2015-16" takes 0.1. With column 5 = 15000, that
        ' gives 1800 or 1500.
        If strAY >= "2016-17" Then
            sprDDTDetails_Sheet1.Cells(e.Row, 6).Value = Math.Round(Val(sprDDTDetails_Sheet1.Cells(e.Row, 5).Value) * 0.12)
        Else
            sprDDTDetails_Sheet1.Cells(e.Row, 6).Value = Math.Round(Val(sprDDTDetails_Sheet1.Cells(e.Row, 5).Value) * 0.1)
        End If

        ' Column 7 applies dblCessRate to the sum of columns 5 and 6; at a rate of 0.03, 15000 +
        ' 1500 gives 495. Column 8 adds columns 5, 6 and 7, column 10 adds column 9 to column 8,
        ' and column 12 subtracts column 11 from column 10.
        sprDDTDetails_Sheet1.Cells(e.Row, 7).Value = Math.Round((Val(sprDDTDetails_Sheet1.Cells(e.Row, 5).Value) + Val(sprDDTDetails_Sheet1.Cells(e.Row, 6).Value)) * dblCessRate)
        sprDDTDetails_Sheet1.Cells(e.Row, 8).Value = Val(sprDDTDetails_Sheet1.Cells(e.Row, 5).Value) + Val(sprDDTDetails_Sheet1.Cells(e.Row, 6).Value) + Val(sprDDTDetails_Sheet1.Cells(e.Row, 7).Value)
        sprDDTDetails_Sheet1.Cells(e.Row, 10).Value = Val(sprDDTDetails_Sheet1.Cells(e.Row, 8).Value) + Val(sprDDTDetails_Sheet1.Cells(e.Row, 9).Value)
        sprDDTDetails_Sheet1.Cells(e.Row, 12).Value = Val(sprDDTDetails_Sheet1.Cells(e.Row, 10).Value) - Val(sprDDTDetails_Sheet1.Cells(e.Row, 11).Value)

        ' Serial numbers are reloaded only once the row has text in column 1.
        If sprDDTDetails_Sheet1.Cells(e.Row, 1).Text <> "" Then
            Call LoadPaymentSRNo("DDT")
        End If

    End Sub

    ''' <summary>
    ''' Copies the previous year's shareholder rows for the current assessee into the grid, starting
    ''' at row 0, but only for 2016-17 onwards. Existing cells are overwritten. Rows past the
    ''' fetched count keep their old contents.
    ''' </summary>
    Private Sub btnCopyShare_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyShare.Click
        On Error GoTo L1

        If strAY >= "2016-17" Then

            Dim dtHold As DataTable
            Dim i As Integer
            Dim sp As SheetView

            dtHold = New DataTable
            ' The assessee number and previous year are concatenated into the SQL text.
            strSql = "select * from ShareHolderDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strPrevAY & "' "
            dtHold = Connect.GetTable(strSql)

            For i = 0 To dtHold.Rows.Count - 1
                ' A row is added whenever i reaches the last row, so one spare row always stays at
                ' the end. For example, with 3 rows and 5 fetched records, rows are added at i =
                ' 2, 3 and 4, leaving 6 rows.
                If i >= sprShareholderInfo_Sheet1.RowCount - 1 Then
                    sp = sprShareholderInfo_Sheet1
                    sp.RowCount += 1
                End If

                sprShareholderInfo_Sheet1.Cells(i, 0).Text = dtHold.Rows(i)("ShareHolderName").ToString
                sprShareholderInfo_Sheet1.Cells(i, 1).Text = dtHold.Rows(i)("Address").ToString
                sprShareholderInfo_Sheet1.Cells(i, 2).Text = dtHold.Rows(i)("City").ToString
                sprShareholderInfo_Sheet1.Cells(i, 3).Text = dtHold.Rows(i)("State").ToString
                sprShareholderInfo_Sheet1.Cells(i, 4).Text = dtHold.Rows(i)("Pincode").ToString
                sprShareholderInfo_Sheet1.Cells(i, 5).Value = dtHold.Rows(i)("PercentageOfShare").ToString
                sprShareholderInfo_Sheet1.Cells(i, 6).Text = dtHold.Rows(i)("PAN").ToString
                sprShareholderInfo_Sheet1.Cells(i, 7).Text = dtHold.Rows(i)("CountryName").ToString
                sprShareholderInfo_Sheet1.Cells(i, 8).Text = dtHold.Rows(i)("ZipCode").ToString
                sprShareholderInfo_Sheet1.Cells(i, 9).Text = dtHold.Rows(i)("AadharNo").ToString
            Next
        Else

        End If
L0:
        Exit Sub
' Any failure in the query or the copy is reported and logged. Rows already copied stay in the
' grid.
L1:
        ReportErrors()
        LogError("btnCopyShare_Click - frmBusinessOtherDetails")
        Resume L0
    End Sub

    ''' <summary>
    ''' Copies the previous year's holding rows, then subsidiary rows, into their grids, using the
    ''' same spare-row growth and overwrite-from-row-0 rule as the shareholder copy. In both grids
    ''' the PAN goes to column 1 and the address to column 2, which differs from the order the
    ''' fields are read.
    ''' </summary>
    Private Sub btnCopyHoldingDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyHoldingDetails.Click
        On Error GoTo L1

        If strAY >= "2016-17" Then

            Dim dtHold As DataTable
            Dim i As Integer
            Dim sp As SheetView

            dtHold = New DataTable
            strSql = "select * from HoldingStatus where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strPrevAY & "' "
            dtHold = Connect.GetTable(strSql)

            For i = 0 To dtHold.Rows.Count - 1
                If i >= sprHolding_Sheet1.RowCount - 1 Then
                    sp = sprHolding_Sheet1
                    sp.RowCount += 1
                End If

                sprHolding_Sheet1.Cells(i, 0).Text = dtHold.Rows(i)("HoldingName").ToString
                sprHolding_Sheet1.Cells(i, 2).Text = dtHold.Rows(i)("HoldingAdd").ToString
                sprHolding_Sheet1.Cells(i, 1).Text = dtHold.Rows(i)("PAN").ToString
                sprHolding_Sheet1.Cells(i, 3).Text = dtHold.Rows(i)("City").ToString
                sprHolding_Sheet1.Cells(i, 4).Text = dtHold.Rows(i)("State").ToString
                sprHolding_Sheet1.Cells(i, 5).Text = dtHold.Rows(i)("Pin").ToString
                sprHolding_Sheet1.Cells(i, 6).Text = dtHold.Rows(i)("ShareHeld").ToString
            Next

            ' The holding table is emptied before dtHold is pointed at the subsidiary result that
            ' GetTable returns.
            dtHold.Clear()
            strSql = "select * from SubsidiaryCompany where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strPrevAY & "' "
            dtHold = Connect.GetTable(strSql)

            For i = 0 To dtHold.Rows.Count - 1
                If i >= sprSubsidiary_Sheet1.RowCount - 1 Then
                    sp = sprSubsidiary_Sheet1
                    sp.RowCount += 1
                End If

                sprSubsidiary_Sheet1.Cells(i, 0).Text = dtHold.Rows(i)("HoldingName").ToString
                sprSubsidiary_Sheet1.Cells(i, 2).Text = dtHold.Rows(i)("HoldingAdd").ToString
                sprSubsidiary_Sheet1.Cells(i, 1).Text = dtHold.Rows(i)("PAN").ToString
                sprSubsidiary_Sheet1.Cells(i, 3).Text = dtHold.Rows(i)("City").ToString
                sprSubsidiary_Sheet1.Cells(i, 4).Text = dtHold.Rows(i)("State").ToString
                sprSubsidiary_Sheet1.Cells(i, 5).Text = dtHold.Rows(i)("Pin").ToString
                sprSubsidiary_Sheet1.Cells(i, 6).Text = dtHold.Rows(i)("ShareHeld").ToString
            Next

        Else

        End If
L0:
        Exit Sub
' An error in the subsidiary query leaves the holding rows already copied in place.
L1:
        ReportErrors()
        LogError("btnCopyShare_Click - frmBusinessOtherDetails")
        Resume L0
    End Sub

End Class
