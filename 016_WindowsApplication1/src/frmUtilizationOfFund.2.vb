' Prepares the fund-utilization form on load by applying defaults, loading data and maximizing the
' window. It then adjusts the detail grid and inputs by assessment year (strAY), with each later
' year's block building on the earlier ones.
Imports WindowsApplication1.FilingCommon
Imports FarPoint.Win.Spread
Imports WindowsApplication1.BulkImportFromExcelFile
Imports System.Security.Cryptography.X509Certificates
Imports WindowsApplication1.BALTDS_CLS
Imports MySql.Data.MySqlClient
Imports MinConsts707 = WindowsApplication1.BALCommon_Min.Minconst707
Imports WC707 = WindowsApplication1.Const707
Partial Public Class frmUtilizationOfFund
    Inherits System.Windows.Forms.Form

    Private Sub frmUtilizationOfFund_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)

    End Sub

    Private Sub frmUtilizationOfFund_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call DefaultSetting()
        Call LoadData()

        Me.WindowState = FormWindowState.Maximized

        txtAmtApplied.Focus()

        ' The plain string comparison orders years correctly only because every value shares the
        ' "YYYY-YY" layout.
        If strAY >= "2017-18" Then
            txtAmtApplied.ReadOnly = True
            txtAmtApplied111A.ReadOnly = True
            txtPreYrAggrIncome.ReadOnly = True

            If strAY >= "2018-19" Then
                ' Rows 0 to 10 stay hidden for 2018-19 and every later year, since the 2019-20
                ' block below hides more rows but never shows these again.
                For i As Short = 0 To 10
                    sprDtl_Sheet1.Rows(i).Visible = False
                Next
                sprDtl_Sheet1.Cells(11, 0).Text = "A"
                sprDtl_Sheet1.Cells(14, 0).Text = "B"
                sprDtl_Sheet1.Cells(19, 0).Text = "C"
                sprDtl_Sheet1.Cells(22, 0).Text = "D"
                sprDtl_Sheet1.Cells(25, 0).Text = "E"

            End If
        End If

        ' For 2019-20 onward this block runs after the one above, so it also hides rows 19 to 24
        ' and overwrites the letters, making row 25 "C".
        If strAY >= "2019-20" Then
            For i As Short = 19 To 24
                sprDtl_Sheet1.Rows(i).Visible = False
            Next

            sprDtl_Sheet1.Cells(11, 0).Text = "A"
            sprDtl_Sheet1.Cells(14, 0).Text = "B"
            sprDtl_Sheet1.Cells(19, 0).Text = "C"
            sprDtl_Sheet1.Cells(22, 0).Text = "D"
            sprDtl_Sheet1.Cells(25, 0).Text = "C"
            sprDtl_Sheet1.Cells(30, 0).Text = "D"
            sprDtl_Sheet1.Cells(31, 0).Text = "E"
            sprDtl.Height = 350
            ' Leaves only the first three project-detail columns visible.
            For i As Short = 3 To sprProjectDetails_Sheet1.ColumnCount - 1
                sprProjectDetails_Sheet1.Columns(i).Visible = False
            Next
            lblRegApprUnderOthITADtls.Visible = True
            sprRegApprUnderOthITADtls.Visible = True
            lblRegApprUnderITADtls.Visible = True
            sprRegApprUnderITADtls.Visible = True

        End If
    End Sub

End Class
