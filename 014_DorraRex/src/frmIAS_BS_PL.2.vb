' Prepares the form on load by choosing the tab page and profit-and-loss layout by fiscal year,
' loading both statements, and titling the window.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win

Imports System.Data.SqlClient
Imports FarPoint.Win.Spread.Model
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frmIAS_BS_PL
    Inherits System.Windows.Forms.Form

    Private Sub frmIAS_BS_PL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Years compare as text, so "2019-20" sorts after "2018-19"; this holds only while the
        ' year format keeps its fixed width.
        If DorraRex.strFY >= "2018-19" Then
            Me.TabControl1.TabPages.Remove(Me.TabPage2)
        Else
            Me.TabControl1.TabPages.Remove(Me.TabPage3)
        End If
        LoadBS()
        If DorraRex.strFY >= "2018-19" Then
            LoadPL_19()
        Else
            LoadPL()
        End If
        rdoManufacturing.Checked = True

        ' Needs at least one row in dtAssessee.
        Me.Text = "Indian Accounting Standard Balance Sheet and  Profit & Loss A/c F.Y. " & DorraRex.strFY.ToString & " " & CStr(DorraRex.dtAssessee.Rows(0).Item("AssesseeName").ToString).ToString

    End Sub

End Class
