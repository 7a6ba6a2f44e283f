' Keeps a balance-sheet grid's subtotals and an assets total in step with the cells a user edits,
' and lets the user pick an Excel workbook for an import routine. On each edit the change handler
' rereads column 6 of the sheet and rewrites every derived row. The rows it computes act as shared
' state that later formulas in the same pass read. The import path only picks a file and passes
' its path to ImportIASPLCompExcel, which does the work.
Imports FarPoint.Win.Spread

Partial Public Class frmIAS_BS_PL
    Inherits System.Windows.Forms.Form

#Region "BS Asset Code"

    ''' <summary>
    ''' Each derived row is written before any later formula reads it. Row 31 feeds row 38, row 80
    ''' feeds row 87, rows 87, 92, 98 and 104 feed row 110, rows 74, 110 and 115 feed row 116, and
    ''' ten subtotals feed row 64. Reordering these lines would make a total use the previous pass's
    ''' value. Val turns blank or non-numeric cells into 0 and reads only a leading number, so 1000,
    ''' 200 and 50 in rows 2 to 4 give 750 in row 5. Rows such as 6, 21, 57, 99 and 109 are summed
    ''' as entered.
    ''' </summary>
    Private Sub sprBSAsset_Change(sender As Object, e As ChangeEventArgs) Handles sprBSAsset.Change
        'PPE
        sprBSAsset_Sheet1.Cells(5, 6).Text = Val(sprBSAsset_Sheet1.Cells(2, 6).Value) - Val(sprBSAsset_Sheet1.Cells(3, 6).Value) - Val(sprBSAsset_Sheet1.Cells(4, 6).Value)

        'Inv Prop
        sprBSAsset_Sheet1.Cells(11, 6).Text = Val(sprBSAsset_Sheet1.Cells(8, 6).Value) - Val(sprBSAsset_Sheet1.Cells(9, 6).Value) - Val(sprBSAsset_Sheet1.Cells(10, 6).Value)

        'EV & S
        sprBSAsset_Sheet1.Cells(15, 6).Text = Val(sprBSAsset_Sheet1.Cells(13, 6).Value) - Val(sprBSAsset_Sheet1.Cells(14, 6).Value)

        'Biological Assets
        sprBSAsset_Sheet1.Cells(20, 6).Text = Val(sprBSAsset_Sheet1.Cells(17, 6).Value) - Val(sprBSAsset_Sheet1.Cells(18, 6).Value) - Val(sprBSAsset_Sheet1.Cells(19, 6).Value)

        'Exploration & Evaluation assets
        sprBSAsset_Sheet1.Cells(25, 6).Text = Val(sprBSAsset_Sheet1.Cells(23, 6).Value) - Val(sprBSAsset_Sheet1.Cells(24, 6).Value)

        'Goodwill
        sprBSAsset_Sheet1.Cells(31, 6).Text = Val(sprBSAsset_Sheet1.Cells(29, 6).Value) + Val(sprBSAsset_Sheet1.Cells(30, 6).Value)

        'Intangible Assets other than Goodwill
        sprBSAsset_Sheet1.Cells(38, 6).Text = Val(sprBSAsset_Sheet1.Cells(31, 6).Value) + Val(sprBSAsset_Sheet1.Cells(32, 6).Value) + Val(sprBSAsset_Sheet1.Cells(33, 6).Value) + Val(sprBSAsset_Sheet1.Cells(34, 6).Value) + Val(sprBSAsset_Sheet1.Cells(35, 6).Value) + Val(sprBSAsset_Sheet1.Cells(36, 6).Value) + Val(sprBSAsset_Sheet1.Cells(37, 6).Value)

        'Trade & other receiver
        sprBSAsset_Sheet1.Cells(43, 6).Text = Val(sprBSAsset_Sheet1.Cells(40, 6).Value) + Val(sprBSAsset_Sheet1.Cells(41, 6).Value) + Val(sprBSAsset_Sheet1.Cells(42, 6).Value)

        'Prepayments
        sprBSAsset_Sheet1.Cells(48, 6).Text = Val(sprBSAsset_Sheet1.Cells(45, 6).Value) + Val(sprBSAsset_Sheet1.Cells(46, 6).Value) + Val(sprBSAsset_Sheet1.Cells(47, 6).Value)

        'Other Financial Assets
        sprBSAsset_Sheet1.Cells(56, 6).Text = Val(sprBSAsset_Sheet1.Cells(54, 6).Value) + Val(sprBSAsset_Sheet1.Cells(55, 6).Value)

        'Inventories
        sprBSAsset_Sheet1.Cells(62, 6).Text = Val(sprBSAsset_Sheet1.Cells(59, 6).Value) + Val(sprBSAsset_Sheet1.Cells(60, 6).Value) + Val(sprBSAsset_Sheet1.Cells(61, 6).Value)

        'Non Current assets or disposal group classified

        sprBSAsset_Sheet1.Cells(64, 6).Text = Val(sprBSAsset_Sheet1.Cells(5, 6).Value) + Val(sprBSAsset_Sheet1.Cells(6, 6).Value) + Val(sprBSAsset_Sheet1.Cells(11, 6).Value) + Val(sprBSAsset_Sheet1.Cells(15, 6).Value) + Val(sprBSAsset_Sheet1.Cells(20, 6).Value) + Val(sprBSAsset_Sheet1.Cells(21, 6).Value) + Val(sprBSAsset_Sheet1.Cells(25, 6).Value) + Val(sprBSAsset_Sheet1.Cells(38, 6).Value) + Val(sprBSAsset_Sheet1.Cells(43, 6).Value) + Val(sprBSAsset_Sheet1.Cells(48, 6).Value) + Val(sprBSAsset_Sheet1.Cells(56, 6).Value) + Val(sprBSAsset_Sheet1.Cells(57, 6).Value) + Val(sprBSAsset_Sheet1.Cells(62, 6).Value)

        'Cash & bank balances
        sprBSAsset_Sheet1.Cells(74, 6).Text = Val(sprBSAsset_Sheet1.Cells(67, 6).Value) + Val(sprBSAsset_Sheet1.Cells(68, 6).Value) + Val(sprBSAsset_Sheet1.Cells(69, 6).Value) + Val(sprBSAsset_Sheet1.Cells(70, 6).Value) + Val(sprBSAsset_Sheet1.Cells(71, 6).Value) + Val(sprBSAsset_Sheet1.Cells(72, 6).Value) + Val(sprBSAsset_Sheet1.Cells(73, 6).Value)

        'Revenue
        sprBSAsset_Sheet1.Cells(80, 6).Text = Val(sprBSAsset_Sheet1.Cells(78, 6).Value) + Val(sprBSAsset_Sheet1.Cells(79, 6).Value)

        'Contribute equity
        sprBSAsset_Sheet1.Cells(87, 6).Text = Val(sprBSAsset_Sheet1.Cells(80, 6).Value) + Val(sprBSAsset_Sheet1.Cells(81, 6).Value) + Val(sprBSAsset_Sheet1.Cells(82, 6).Value) + Val(sprBSAsset_Sheet1.Cells(83, 6).Value) + Val(sprBSAsset_Sheet1.Cells(84, 6).Value) + Val(sprBSAsset_Sheet1.Cells(85, 6).Value) + Val(sprBSAsset_Sheet1.Cells(86, 6).Value)

        'Revaluation reserve
        sprBSAsset_Sheet1.Cells(92, 6).Text = Val(sprBSAsset_Sheet1.Cells(89, 6).Value) + Val(sprBSAsset_Sheet1.Cells(90, 6).Value) + Val(sprBSAsset_Sheet1.Cells(91, 6).Value)

        'Other reserved & surplus
        sprBSAsset_Sheet1.Cells(98, 6).Text = Val(sprBSAsset_Sheet1.Cells(94, 6).Value) + Val(sprBSAsset_Sheet1.Cells(95, 6).Value) + Val(sprBSAsset_Sheet1.Cells(96, 6).Value) + Val(sprBSAsset_Sheet1.Cells(97, 6).Value)

        'Non-controlling interest
        sprBSAsset_Sheet1.Cells(104, 6).Text = Val(sprBSAsset_Sheet1.Cells(101, 6).Value) + Val(sprBSAsset_Sheet1.Cells(102, 6).Value) + Val(sprBSAsset_Sheet1.Cells(103, 6).Value)

        'Equity
        sprBSAsset_Sheet1.Cells(110, 6).Text = Val(sprBSAsset_Sheet1.Cells(104, 6).Value) + Val(sprBSAsset_Sheet1.Cells(99, 6).Value) + Val(sprBSAsset_Sheet1.Cells(98, 6).Value) + Val(sprBSAsset_Sheet1.Cells(92, 6).Value) + Val(sprBSAsset_Sheet1.Cells(87, 6).Value) + Val(sprBSAsset_Sheet1.Cells(109, 6).Value)

        'Total Equity 
        sprBSAsset_Sheet1.Cells(115, 6).Text = Val(sprBSAsset_Sheet1.Cells(113, 6).Value) + Val(sprBSAsset_Sheet1.Cells(114, 6).Value)

        'Res. to shareholder
        sprBSAsset_Sheet1.Cells(116, 6).Text = Val(sprBSAsset_Sheet1.Cells(74, 6).Value) + Val(sprBSAsset_Sheet1.Cells(110, 6).Value) + Val(sprBSAsset_Sheet1.Cells(111, 6).Value) + Val(sprBSAsset_Sheet1.Cells(115, 6).Value)

        ' The box shows row 64 plus row 116, both computed above in this pass, so 5000 and 3000
        ' show as 8000, converted to text from the Double that Val returns.
        txtTotalAssets.Text = Val(sprBSAsset_Sheet1.Cells(64, 6).Value) + Val(sprBSAsset_Sheet1.Cells(116, 6).Value)
    End Sub

#End Region


#Region "P&L Comprehensive"

    ''' <summary>
    ''' Both import buttons share this handler, so either one runs the same file prompt and import.
    ''' </summary>
    Private Sub btnPLImport_Click(sender As Object, e As EventArgs) Handles btnPLImport.Click, btnImport.Click
        Dim ofd As New OpenFileDialog
        Dim strPath As String

        ' DefaultExt adds .xls when the user types a file name without an extension.
        ofd.DefaultExt = ".xls"
        ' The filter lists only .xls files, so the import routine is handed the older Excel
        ' workbook format.
        ofd.Filter = "Excel File (*.xls)|*.xls"

        ' vbCancel has the same value as DialogResult.Cancel, so cancelling or closing the dialog
        ' leaves without importing anything.
        If ofd.ShowDialog = vbCancel Then
            Exit Sub
        Else
            strPath = ofd.FileName
            ' The wait cursor is set before the import call so the form shows it is busy while the
            ' workbook is read.
            Me.Cursor = Cursors.WaitCursor
            ImportIASPLCompExcel(strPath)
        End If
    End Sub

#End Region

End Class
