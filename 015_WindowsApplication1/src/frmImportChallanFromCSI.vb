''' <summary>
''' Challan grid form: viewing resets the grid to 50 blank rows and opens an OLTAS quick link with
''' the assessee's PAN and e-file password. A select-all box ticks column 0. Two payment-mode
''' handlers show or hide the browser panel and relabel column 7.
''' </summary>
Public Class frmImportChallanFromCSI
    Public Sub btnViewChallans_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnViewChallans.Click
        ' Zeroing the row count first discards old rows, so the next line yields 50 empty rows.
        sprChallan_Sheet1.RowCount = 0
        sprChallan_Sheet1.RowCount = 50
        Dim QL As New QuickLinkUtility()
        ' Reads row 0 of dtAssessee, so an empty table raises an error here.
        QL.Quicklinks("OLTAS", "Chrome", BriteRexMain.dtAssessee.Rows(0)("PAN").ToString, BriteRexMain.dtAssessee.Rows(0)("eFilePwd").ToString)
    End Sub

    Private Sub chkSelectAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSelectAll.CheckedChanged
        Dim Counter As Integer
        If chkSelectAll.Checked = True Then
            ' NonEmptyRowCount limits ticking to filled rows; with 12 filled rows of 50, only rows
            ' 0 to 11 change.
            For Counter = 0 To sprChallan_Sheet1.NonEmptyRowCount - 1
                sprChallan_Sheet1.Cells(Counter, 0).Value = True
            Next
        Else
            For Counter = 0 To sprChallan_Sheet1.NonEmptyRowCount - 1
                sprChallan_Sheet1.Cells(Counter, 0).Value = False
            Next
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub rdoNSDL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        grpChallanBrowser.Visible = True
        grpChallanBrowser.BringToFront()
        ' Column 7 is shared by both modes, so only its header text changes.
        sprChallan_Sheet1.ColumnHeader.Columns(7).Label = "Nature of Payment"
    End Sub

    Private Sub rdoIncomeTax_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        grpChallanBrowser.Visible = False
        sprChallan_Sheet1.ColumnHeader.Columns(7).Label = "Challan Amount"
    End Sub
    ''' <summary>
    ''' Requires WebBrowser1 to hold a loaded page with a TanSearch form.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs)

        ' Find an element in the frame via Form name and element name 
        ' and set the Attribute.
        WebBrowser1.Document.Forms("TanSearch").DomElement("TAN_NO").Value = txtTAN.Text

    End Sub
End Class
