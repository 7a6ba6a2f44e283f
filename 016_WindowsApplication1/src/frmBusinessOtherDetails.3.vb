' Event handlers for a form made of Spread grids that capture business details. Enter keys and
' combo close-ups are turned into simulated Tab or F4 keystrokes to move between cells. Edits to
' the business-info and DDT grids recompute derived cells from fixed row and column positions.
' Picking a key person fills that row's address from AssesseeInfo through SQL Server or MySQL, as
' blnIsMySql selects. Button handlers copy shareholder, holding and subsidiary rows saved under
' strPrevAY into the grids. The handlers share StrSql, both connection objects, strAY, strPrevAY,
' intAssesseeNo and dblCessRate, which are declared outside this file.
Option Strict Off
Option Explicit On

Imports System
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.ApplicationServices
Imports Microsoft.VisualBasic.DateAndTime
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.CodeDom
Imports System.CodeDom.Compiler
Imports Microsoft.CSharp
Imports Microsoft.VisualBasic.CompilerServices
Imports System.Math
Imports System.Drawing
Imports MySql.Data.MySqlClient
Imports Microsoft.Win32
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmBusinessOtherDetails
    Inherits System.Windows.Forms.Form

#Region "Business Other Informations"

    ''' <summary>
    ''' Splits the pipe-separated entry chosen in row 4 and spreads its first six parts over rows
    ''' 5–8, 11 and 12 of column 1. An entry with fewer than six parts raises an index error. That
    ''' error goes to L1, which reports and logs it and resumes at L0. L0 closes whichever
    ''' connection blnIsMySql selects, on both the normal path and the error path, although this
    ''' handler opens neither connection.
    ''' </summary>
    Private Sub sprAuditorDetails_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprAuditorDetails.ComboCloseUp
        On Error GoTo L1
        If sprAuditorDetails_Sheet1.Cells(4, 1).Text.Trim = "" Then Exit Sub
        sprAuditorDetails_Sheet1.Cells(5, 1).Text = sprAuditorDetails_Sheet1.Cells(4, 1).Text.Split("|")(0)
        sprAuditorDetails_Sheet1.Cells(6, 1).Text = sprAuditorDetails_Sheet1.Cells(4, 1).Text.Split("|")(1)
        sprAuditorDetails_Sheet1.Cells(7, 1).Text = sprAuditorDetails_Sheet1.Cells(4, 1).Text.Split("|")(2)
        sprAuditorDetails_Sheet1.Cells(8, 1).Text = sprAuditorDetails_Sheet1.Cells(4, 1).Text.Split("|")(3)
        sprAuditorDetails_Sheet1.Cells(11, 1).Text = sprAuditorDetails_Sheet1.Cells(4, 1).Text.Split("|")(4)
        sprAuditorDetails_Sheet1.Cells(12, 1).Text = sprAuditorDetails_Sheet1.Cells(4, 1).Text.Split("|")(5)
        SendKeys.Send("{Tab}")
L0:
        If blnIsMySql = False Then
            cnTPIT.Close()
        Else
            cnTPITMysql.Close()
        End If
        Exit Sub
L1:
        ReportErrors()
        LogError("LoadAuditorDetails - frmBusinessOtherDetails")
        Resume L0
    End Sub

    Private Sub CopyPYBusinessFromMSAccess()

    End Sub

    ''' <summary>
    ''' AdvanceNext is true when the user moves forward past the last cell. A new row is appended,
    ''' the alternating colours are reapplied, and the viewport's top row is set to the new last row
    ''' so the added row is visible.
    ''' </summary>
    Private Sub sprAuditSec_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprAuditSec.Advance
        If e.AdvanceNext = True Then
            sprAuditSec_Sheet1.RowCount = sprAuditSec_Sheet1.RowCount + 1
            activeSpread = sprAuditSec
            SetSpreadAlternatingRowColor(activeSpread.ActiveSheet)
            activeSpread.SetViewportTopRow(0, 0, activeSpread.ActiveSheet.RowCount - 1)
        End If
    End Sub


    ''' <summary>
    ''' Row 15 holds the sum of rows 10–14, and row 25 holds the sum of rows 17–24, all in column 1.
    ''' Both totals are recomputed in full on every change. Val turns empty or non-numeric cells
    ''' into 0, so a blank input adds nothing to its total.
    ''' </summary>
    Private Sub sprBusinessOI_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprBusinessOI.Change
        sprBusinessOI_Sheet1.Cells(15, 1).Value = Val(sprBusinessOI_Sheet1.Cells(10, 1).Value) + Val(sprBusinessOI_Sheet1.Cells(11, 1).Value) + Val(sprBusinessOI_Sheet1.Cells(12, 1).Value) + Val(sprBusinessOI_Sheet1.Cells(13, 1).Value) + Val(sprBusinessOI_Sheet1.Cells(14, 1).Value)
        sprBusinessOI_Sheet1.Cells(25, 1).Value = Val(sprBusinessOI_Sheet1.Cells(17, 1).Value) + Val(sprBusinessOI_Sheet1.Cells(18, 1).Value) + Val(sprBusinessOI_Sheet1.Cells(19, 1).Value) + Val(sprBusinessOI_Sheet1.Cells(20, 1).Value) + Val(sprBusinessOI_Sheet1.Cells(21, 1).Value) + Val(sprBusinessOI_Sheet1.Cells(22, 1).Value) + Val(sprBusinessOI_Sheet1.Cells(23, 1).Value) + Val(sprBusinessOI_Sheet1.Cells(24, 1).Value)
    End Sub

    Private Sub sprBusinessOI_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprBusinessOI.ComboCloseUp
        SendKeys.Send("{Tab}")
    End Sub

    ''' <summary>
    ''' Key code 13 is Enter. On rows 0, 4 and 5 it sends F4 to drop down the row's list. On every
    ''' other row it moves on with Tab.
    ''' </summary>
    Private Sub sprBusinessOI_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprBusinessOI.KeyDown
        If e.KeyCode = 13 Then
            Select Case sprBusinessOI_Sheet1.ActiveRowIndex
                Case 0, 4, 5
                    SendKeys.Send("{F4}")
                Case Else
                    SendKeys.Send("{Tab}")
            End Select
        End If
    End Sub

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Trading Details"
    Private Sub sprTrading_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprTrading.ComboCloseUp
        SendKeys.Send("{Tab}")
    End Sub
#End Region

#Region "Manufacturing Details"

    Private Sub sprRawManufacturing_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprRawManufacturing.ComboCloseUp
        SendKeys.Send("{Tab}")
    End Sub

    ''' <summary>
    ''' Only column 1 opens its list on Enter; other columns tab onward.
    ''' </summary>
    Private Sub sprFinishedManufacturing_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprFinishedManufacturing.KeyDown
        If e.KeyCode = 13 Then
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

#End Region

#Region "Holding and Subsidiary Details"

    Private Sub sprHolding_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprHolding.ComboCloseUp
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub sprSubsidiary_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSubsidiary.ComboCloseUp
        SendKeys.Send("{Tab}")
    End Sub

#End Region

#Region "BBS Code"

    Private Sub sprBBSDetails_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprBBSDetails.KeyDown
        If e.KeyCode = 13 Then
            SendKeys.Send("{Tab}")
        End If
    End Sub

#End Region

#Region "Key Person Details"

    ''' <summary>
    ''' A combo entry of the form "a|b" is split: part 0 goes to column 0 and part 1 to column 1.
    ''' Column 1 is then used as the PAN parameter for the lookup. Only the first matching row is
    ''' read. Without a match, columns 4–9 keep their old contents.
    ''' </summary>
    Private Sub sprKeyPersons_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprKeyPersons.ComboCloseUp
        Dim strPAN As String = ""
        strPAN = sprKeyPersons_Sheet1.Cells(e.Row, 0).Text
        If strPAN.Contains("|") Then
            sprKeyPersons_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strPAN, "|")(0))
            sprKeyPersons_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strPAN, "|")(1))
            ' Both providers accept the same @PAN parameter name, so one query text serves both
            ' branches.
            StrSql = "SELECT PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,AadharNo FROM AssesseeInfo WHERE PAN=@PAN"
            If blnIsMySql = False Then
                ' The connection is opened only if it is not already open. It is left open
                ' afterwards; only the reader is closed.
                If cnTPIT.State = ConnectionState.Open Then
                Else
                    cnTPIT.Open()
                End If
                Dim cmdTemp As New SqlCommand(StrSql, cnTPIT)
                cmdTemp.Parameters.AddWithValue("@PAN", sprKeyPersons_Sheet1.Cells(e.Row, 1).Text)
                Dim drTemp As SqlDataReader
                drTemp = cmdTemp.ExecuteReader()
                If drTemp.HasRows Then
                    drTemp.Read()
                    ' Five address parts are joined with single spaces. Trim removes only the
                    ' outer spaces, so an empty middle part leaves a double space.
                    sprKeyPersons_Sheet1.Cells(e.Row, 4).Text = Trim(drTemp("PAFlat").ToString + " " + drTemp("PAPremises").ToString + " " + drTemp("PARoad").ToString + " " + drTemp("PAArea").ToString + " " + drTemp("PATown").ToString)
                    sprKeyPersons_Sheet1.Cells(e.Row, 5).Text = drTemp("PADistrict").ToString
                    sprKeyPersons_Sheet1.Cells(e.Row, 6).Text = drTemp("PAState").ToString
                    sprKeyPersons_Sheet1.Cells(e.Row, 7).Text = drTemp("PAPin").ToString
                    sprKeyPersons_Sheet1.Cells(e.Row, 8).Text = "India-91"
                    sprKeyPersons_Sheet1.Cells(e.Row, 9).Text = drTemp("AadharNo").ToString
                End If
                drTemp.Close()
            Else
                If cnTPITMysql.State = ConnectionState.Open Then
                Else
                    cnTPITMysql.Open()
                End If
                Dim cmdTemp As New MySqlCommand(StrSql, cnTPITMysql)
                cmdTemp.Parameters.AddWithValue("@PAN", sprKeyPersons_Sheet1.Cells(e.Row, 1).Text)
                Dim drTemp As MySqlDataReader
                drTemp = cmdTemp.ExecuteReader()
                If drTemp.HasRows Then
                    drTemp.Read()
                    sprKeyPersons_Sheet1.Cells(e.Row, 4).Text = Trim(drTemp("PAFlat").ToString + " " + drTemp("PAPremises").ToString + " " + drTemp("PARoad").ToString + " " + drTemp("PAArea").ToString + " " + drTemp("PATown").ToString)
                    sprKeyPersons_Sheet1.Cells(e.Row, 5).Text = drTemp("PADistrict").ToString
                    sprKeyPersons_Sheet1.Cells(e.Row, 6).Text = drTemp("PAState").ToString
                    sprKeyPersons_Sheet1.Cells(e.Row, 7).Text = drTemp("PAPin").ToString
                    sprKeyPersons_Sheet1.Cells(e.Row, 8).Text = "India-91"
                    sprKeyPersons_Sheet1.Cells(e.Row, 9).Text = drTemp("AadharNo").ToString
                End If
                drTemp.Close()
            End If
        End If
        ' When the pick was made in column 0, column 1 has just been filled, so two Tabs skip past
        ' it.
        If e.Column = 0 Then
            SendKeys.Send("{Tab}")
            SendKeys.Send("{Tab}")
        Else
            SendKeys.Send("{Tab}")
        End If
    End Sub

#End Region

#Region "Shareholder Info"

    Private Sub sprShareholderInfo_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprShareholderInfo.ComboCloseUp
        SendKeys.Send("{Tab}")
    End Sub

#End Region

#Region "DDT Payment Details"

    Private Sub sprDDTPaymentDetails_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDDTPaymentDetails.ComboCloseUp
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub sprDDTPaymentDetails_EnterCell(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprDDTPaymentDetails.EnterCell
    End Sub

#End Region

#Region "Auditor Details"

    Private Sub sprAuditorDetails_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprAuditorDetails.KeyDown
        If e.KeyCode = 13 Then
            Select Case sprAuditorDetails_Sheet1.ActiveRowIndex
                Case 4
                    ' Row 4, column 1 must hold a ComboBoxCellType, otherwise CType throws. When
                    ' its list has no items, focus jumps to row 5 instead of opening an empty
                    ' drop-down.
                    If CType(sprAuditorDetails_Sheet1.Cells(sprAuditorDetails_Sheet1.ActiveRowIndex, 1).CellType, ComboBoxCellType).Items Is Nothing Then
                        sprAuditorDetails_Sheet1.SetActiveCell(5, 1)
                    Else
                        SendKeys.Send("{F4}")
                    End If
                Case Else
                    SendKeys.Send("{Tab}")
            End Select
        End If
    End Sub

#End Region

#Region "Audit u/s 44AB Details"

    Private Sub sprAuditSec_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprAuditSec.ComboCloseUp
        SendKeys.Send("{Tab}")
    End Sub

    ''' <summary>
    ''' Enter opens the list in column 0 and tabs from column 1. It does nothing in any other
    ''' column.
    ''' </summary>
    Private Sub sprAuditSec_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprAuditSec.KeyDown
        If e.KeyCode = 13 Then
            Select Case sprAuditSec_Sheet1.ActiveColumnIndex
                Case 0
                    SendKeys.Send("{F4}")
                Case 1
                    SendKeys.Send("{Tab}")
            End Select
        End If
    End Sub

#End Region
    ''' <summary>
    ''' Recomputes one row as a chain, so the order of the steps matters: each later column reads
    ''' the values just written. Column 5 comes from columns 3 and 4. With chkDDTAuto on and a valid
    ''' date in column 1, column 5 is (c3 − c4) × a rate chosen by comparing that date with a fixed
    ''' cutoff, then rounded. If column 1 is not a valid date, column 5 is left as it was. With
    ''' chkDDTAuto off, column 5 is the plain difference, not rounded.
    ''' </summary>
    Private Sub sprDDTDetails_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDDTDetails.Change
        If chkDDTAuto.Checked = True Then
            If IsDate(sprDDTDetails_Sheet1.Cells(e.Row, 1).Text) Then
                If CDate(sprDDTDetails_Sheet1.Cells(e.Row, 1).Text) <= CDate("30/09/2014") Then
                    ' Worked example: c3 = 10000 and c4 = 2000 give 8000 × 0.15 = 1200. Math.Round
                    ' defaults to banker's rounding, so 0.5 becomes 0 and 2.5 becomes 2.
                    sprDDTDetails_Sheet1.Cells(e.Row, 5).Value = Math.Round((Val(sprDDTDetails_Sheet1.Cells(e.Row, 3).Value) - Val(sprDDTDetails_Sheet1.Cells(e.Row, 4).Value)) * 0.15)
                Else
                    ' With the same inputs, 8000 × 0.17647 = 1411.76, which rounds to 1412.
                    sprDDTDetails_Sheet1.Cells(e.Row, 5).Value = Math.Round((Val(sprDDTDetails_Sheet1.Cells(e.Row, 3).Value) - Val(sprDDTDetails_Sheet1.Cells(e.Row, 4).Value)) * 0.17647)
                End If
            End If
        Else
            sprDDTDetails_Sheet1.Cells(e.Row, 5).Value = Val(sprDDTDetails_Sheet1.Cells(e.Row, 3).Value) - Val(sprDDTDetails_Sheet1.Cells(e.Row, 4).Value)
        End If

        ' This is a text comparison, character by character. "2017-18" passes and "2015-16" does
        ' not. That only holds while every year keeps the same "yyyy-yy" shape.
        If strAY >= "2016-17" Then
            ' Continuing the example: 1412 × 0.12 = 169.44, which rounds to 169. Before that year
            ' the 0.10 branch gives 141.2, which rounds to 141.
            sprDDTDetails_Sheet1.Cells(e.Row, 6).Value = Math.Round(Val(sprDDTDetails_Sheet1.Cells(e.Row, 5).Value) * 0.12)
        Else
            sprDDTDetails_Sheet1.Cells(e.Row, 6).Value = Math.Round(Val(sprDDTDetails_Sheet1.Cells(e.Row, 5).Value) * 0.10)
        End If

        ' Column 7 is (c5 + c6) × dblCessRate, rounded. In the example, 1412 + 169 = 1581 is the
        ' base the rate is applied to.
        sprDDTDetails_Sheet1.Cells(e.Row, 7).Value = Math.Round((Val(sprDDTDetails_Sheet1.Cells(e.Row, 5).Value) + Val(sprDDTDetails_Sheet1.Cells(e.Row, 6).Value)) * dblCessRate)
        ' Column 8 is c5 + c6 + c7. Column 10 adds column 9 to that. Column 12 subtracts column 11
        ' from column 10.
        sprDDTDetails_Sheet1.Cells(e.Row, 8).Value = Val(sprDDTDetails_Sheet1.Cells(e.Row, 5).Value) + Val(sprDDTDetails_Sheet1.Cells(e.Row, 6).Value) + Val(sprDDTDetails_Sheet1.Cells(e.Row, 7).Value)
        sprDDTDetails_Sheet1.Cells(e.Row, 10).Value = Val(sprDDTDetails_Sheet1.Cells(e.Row, 8).Value) + Val(sprDDTDetails_Sheet1.Cells(e.Row, 9).Value)
        sprDDTDetails_Sheet1.Cells(e.Row, 12).Value = Val(sprDDTDetails_Sheet1.Cells(e.Row, 10).Value) - Val(sprDDTDetails_Sheet1.Cells(e.Row, 11).Value)
        ' LoadPaymentSRNo("DDT") is called only once the row has text in column 1.
        If sprDDTDetails_Sheet1.Cells(e.Row, 1).Text <> "" Then
            LoadPaymentSRNo("DDT")
        End If
    End Sub

#Region "Upgradation Code"

    ''' <summary>
    ''' Copies the previous year's shareholder rows into the grid from the top down, overwriting
    ''' cells in place. Grid rows beyond the copied count keep their old contents. Nothing happens
    ''' for years before "2016-17".
    ''' </summary>
    Private Sub btnCopyShare_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyShare.Click

        On Error GoTo L1
        If strAY >= "2016-17" Then
            Dim dt As New DataTable
            StrSql = "select * from ShareHolderDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strPrevAY & "' "
            dt = Connect.GetTable(StrSql)
            For i = 0 To dt.Rows.Count - 1
                ' Adding a row when i reaches RowCount − 1 keeps one empty row below the data.
                ' With RowCount 3, rows 0 and 1 fit, i = 2 grows the grid to 4, and row 3 stays
                ' blank.
                If i >= sprShareholderInfo_Sheet1.RowCount - 1 Then
                    sprShareholderInfo_Sheet1.RowCount = sprShareholderInfo_Sheet1.RowCount + 1
                End If
                sprShareholderInfo_Sheet1.Cells(i, 0).Text = dt.Rows(i)("ShareHolderName").ToString
                sprShareholderInfo_Sheet1.Cells(i, 1).Text = dt.Rows(i)("Address").ToString
                sprShareholderInfo_Sheet1.Cells(i, 2).Text = dt.Rows(i)("City").ToString
                sprShareholderInfo_Sheet1.Cells(i, 3).Text = dt.Rows(i)("State").ToString
                sprShareholderInfo_Sheet1.Cells(i, 4).Text = dt.Rows(i)("Pincode").ToString
                ' The percentage is assigned to Value as the column's text, not as a number.
                sprShareholderInfo_Sheet1.Cells(i, 5).Value = dt.Rows(i)("PercentageOfShare").ToString
                sprShareholderInfo_Sheet1.Cells(i, 6).Text = dt.Rows(i)("PAN").ToString
                sprShareholderInfo_Sheet1.Cells(i, 7).Text = dt.Rows(i)("CountryName").ToString
                sprShareholderInfo_Sheet1.Cells(i, 8).Text = dt.Rows(i)("ZipCode").ToString
                sprShareholderInfo_Sheet1.Cells(i, 9).Text = dt.Rows(i)("AadharNo").ToString
            Next
        End If
L0:
        Exit Sub
L1:
        ReportErrors()
        LogError("btnCopyShare_Click - frmBusinessOtherDetails")
        Resume L0
    End Sub

    ''' <summary>
    ''' Fills two grids from two previous-year tables using the same layout. Column 0 gets the name,
    ''' column 1 the PAN and column 2 the address, then city, state, pin and shares held. The same
    ''' one-spare-row growth rule applies as in btnCopyShare_Click.
    ''' </summary>
    Private Sub btnCopyHoldingDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyHoldingDetails.Click

        On Error GoTo L1
        If strAY >= "2016-17" Then
            Dim dt As New DataTable
            StrSql = "select * from HoldingStatus where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strPrevAY & "' "
            dt = Connect.GetTable(StrSql)
            For i = 0 To dt.Rows.Count - 1
                If i >= sprHolding_Sheet1.RowCount - 1 Then
                    sprHolding_Sheet1.RowCount = sprHolding_Sheet1.RowCount + 1
                End If
                sprHolding_Sheet1.Cells(i, 0).Text = dt.Rows(i)("HoldingName").ToString
                sprHolding_Sheet1.Cells(i, 2).Text = dt.Rows(i)("HoldingAdd").ToString
                sprHolding_Sheet1.Cells(i, 1).Text = dt.Rows(i)("PAN").ToString
                sprHolding_Sheet1.Cells(i, 3).Text = dt.Rows(i)("City").ToString
                sprHolding_Sheet1.Cells(i, 4).Text = dt.Rows(i)("State").ToString
                sprHolding_Sheet1.Cells(i, 5).Text = dt.Rows(i)("Pin").ToString
                sprHolding_Sheet1.Cells(i, 6).Text = dt.Rows(i)("ShareHeld").ToString
            Next
            ' The DataTable is cleared and then replaced by the table returned for the subsidiary
            ' query, so nothing from the holding query carries over.
            dt.Clear()
            StrSql = "select * from SubsidiaryCompany where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strPrevAY & "' "
            dt = Connect.GetTable(StrSql)
            For i = 0 To dt.Rows.Count - 1
                If i >= sprSubsidiary_Sheet1.RowCount - 1 Then
                    sprSubsidiary_Sheet1.RowCount = sprSubsidiary_Sheet1.RowCount + 1
                End If
                ' SubsidiaryCompany rows are read with the same column names as HoldingStatus.
                sprSubsidiary_Sheet1.Cells(i, 0).Text = dt.Rows(i)("HoldingName").ToString
                sprSubsidiary_Sheet1.Cells(i, 2).Text = dt.Rows(i)("HoldingAdd").ToString
                sprSubsidiary_Sheet1.Cells(i, 1).Text = dt.Rows(i)("PAN").ToString
                sprSubsidiary_Sheet1.Cells(i, 3).Text = dt.Rows(i)("City").ToString
                sprSubsidiary_Sheet1.Cells(i, 4).Text = dt.Rows(i)("State").ToString
                sprSubsidiary_Sheet1.Cells(i, 5).Text = dt.Rows(i)("Pin").ToString
                sprSubsidiary_Sheet1.Cells(i, 6).Text = dt.Rows(i)("ShareHeld").ToString
            Next
        End If
L0:
        Exit Sub
L1:
        ReportErrors()
        ' Errors from either query, or from reading the columns, are reported and logged under
        ' this label, and the handler then exits through L0.
        LogError("btnCopyShare_Click - frmBusinessOtherDetails")
        Resume L0
    End Sub

#End Region

End Class
