' Keeps a tax-return form's totals and helper cells in step as the user edits grids and text
' boxes. The deduction grid handler rebuilds every deduction total from the rows and leaves two
' group sums in dblDeduction and dblDeduction1. Combo handlers either turn a chosen income section
' into a rate or split a "code - description" pick into two columns. Two grid handlers copy fixed
' rows into sprDEP and sprDCG, and paired text-box handlers recompute payable, refund and the
' larger of two tax figures whenever either input changes.
Imports MySql.Data.MySqlClient
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Imports System.Security.Cryptography
Imports System.Math
Imports System.ComponentModel

Imports word = Microsoft.Office.Interop.Word
Imports System.Net.Mail
Imports System.Drawing.Printing
Imports System.Data.Odbc
Imports System.ComponentModel.Design


Partial Public Class frmITR317
    Inherits System.Windows.Forms.Form


    Private dtAssesseeInfo As New DataTable

    Private dtTaxDetails As New DataTable
    Private dtOption As New DataTable
    Dim intM As Integer = 0
    Dim bw As New BackgroundWorker

#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' Rebuilds all totals from scratch on each change, so every output is zeroed first; adding to
    ''' the old values would double-count. Column 1 holds the claimed amount and column 2 the
    ''' allowable amount. For example, with an "80C" row allowing 150000 and an "80IA" row allowing
    ''' 20000, VIAI becomes 150000, VIAII 20000 and the total allowable 170000.
    ''' </summary>
    Private Sub sprDeduction_Change(sender As Object, e As ChangeEventArgs) Handles sprDeduction.Change
        Dim i As Integer
        Dim str As String
        txtTotalDeduction.Text = 0
        dblDeduction = 0
        dblDeduction1 = 0
        txtTotalDeductionAllowable.Text = 0
        txtDeductVIAI.Text = 0 : txtDeductVIAII.Text = 0
        ' Runs only over rows 0 to NonEmptyRowCount - 1. On an empty sheet the loop does nothing
        ' and every total stays 0. Val turns blank or non-numeric cells into 0.
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            str = sprDeduction_Sheet1.Cells(i, 0).Text.Trim
            Select Case str
                Case "80C", "80CCC", "80CCDEmployeeOrSE", "80CCDEmployer", "80CCD1B", "80CCG", "80D", "80DD", "80DDB", "80E",
                     "80EE", "80G", "80GG", "80GGC", "80TTA", "80U"
                    txtDeductVIAI.Text = Val(txtDeductVIAI.Text) + Val(sprDeduction_Sheet1.Cells(i, 2).Value)
                Case "80IA", "80IAB", "80IB", "80IC", "80IC/80IE", "80ID", "80JJA", "80RRB", "80QQB"
                    txtDeductVIAII.Text = Val(txtDeductVIAII.Text) + Val(sprDeduction_Sheet1.Cells(i, 2).Value)
            End Select
            ' The claimed and allowable totals count every row, including sections that are in
            ' neither Case list above.
            txtTotalDeduction.Text = Val(txtTotalDeduction.Text) + Val(sprDeduction_Sheet1.Cells(i, 1).Value)
            txtTotalDeductionAllowable.Text = Val(txtTotalDeductionAllowable.Text) + Val(sprDeduction_Sheet1.Cells(i, 2).Value)
        Next
        ' A second pass splits allowable amounts into two other sums. "80CCD1B" and the VIA-II
        ' sections fall into neither of them, while "80TTA" and "80U" are kept apart in
        ' dblDeduction1.
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            str = sprDeduction_Sheet1.Cells(i, 0).Text.Trim
            Select Case str
                Case "80C", "80CCC", "80CCDEmployeeOrSE", "80CCDEmployer", "80CCG", "80D", "80DD", "80DDB", "80E",
                     "80EE", "80G", "80GG", "80GGC"
                    dblDeduction = CDbl(dblDeduction) + Val(sprDeduction_Sheet1.Cells(i, 2).Value)
                Case "80TTA", "80U"
                    dblDeduction1 = CDbl(dblDeduction1) + Val(sprDeduction_Sheet1.Cells(i, 2).Value)
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Reacts only to a non-empty pick in column 0. It maps the chosen section text to a
    ''' whole-number percent and writes that percent as a fraction to column 1.
    ''' </summary>
    Private Sub sprIncChargebleIT3_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprIncChargebleIT3.ComboCloseUp
        Dim NW As Integer
        If sprIncChargebleIT3_Sheet1.Cells(e.Row, e.Column).Text <> "" Then
            If e.Column = 0 Then
                Select Case sprIncChargebleIT3_Sheet1.Cells(e.Row, e.Column).Text
                    Case "111A (STCG on shares where STT paid)"
                        NW = 15
                    Case "115AD (STCG for FIIs on securities where STT not paid)"
                        NW = 30
                    Case "112 proviso (LTCG on listed securities/ units without indexation)"
                        NW = 10
                    Case "112(1)(c)(iii)(LTCG on unlisted securities in case of non-residents)"
                        NW = 10
                    Case "115AC (LTCG for non-resident on bonds/GDR)"
                        NW = 10
                    Case "115ACA (LTCG for an employee of specified company on GDR)"
                        NW = 10
                    Case "115AD (LTCG for FIIs on securities)"
                        NW = 10
                    Case "115E(b) - Income by way of long term capital gains"
                        NW = 10
                    Case "112 (LTCG on others)"
                        NW = 20
                    Case "115BB (Winnings from lotteries, puzzles, races, games etc.)"
                        NW = 30
                    Case "115AC(1)(c) -LTCG arising from the transfer of bonds or GDR purchased in foreign currency - non-resident"
                        NW = 10
                End Select
                ' For example, "112 (LTCG on others)" gives NW = 20, so column 1 becomes 0.2. Text
                ' that matches no case leaves NW at 0, so column 1 becomes 0.
                sprIncChargebleIT3_Sheet1.Cells(e.Row, 1).Text = NW / 100
            End If
        End If
    End Sub

    ''' <summary>
    ''' Toggles the co-owner group box. When showing it, the handler also brings it to the front so
    ''' other controls do not cover it.
    ''' </summary>
    Private Sub cmdDetailsOfCoOwner_Click(sender As Object, e As System.EventArgs) Handles cmdDetailsOfCoOwner.Click
        If Not grpITR2CoOwnProperty.Visible Then
            grpITR2CoOwnProperty.Visible = True
            grpITR2CoOwnProperty.BringToFront()
        Else
            grpITR2CoOwnProperty.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Transposes data: column i of sprDPM row 12 goes to sprDEP row i, and column i of row 14 goes
    ''' to sprDCG row i, both in column 2. For example, sprDPM(12, 3) goes to sprDEP(3, 2). Column 0
    ''' is skipped because the loop starts at 1.
    ''' </summary>
    Private Sub sprDPM_Change(sender As Object, e As ChangeEventArgs) Handles sprDPM.Change
        For i As Integer = 1 To sprDPM_Sheet1.NonEmptyColumnCount - 1
            sprDEP_Sheet1.Cells(i, 2).Value = sprDPM_Sheet1.Cells(12, i).Value
            sprDCG_Sheet1.Cells(i, 2).Value = sprDPM_Sheet1.Cells(14, i).Value
        Next
    End Sub

    ''' <summary>
    ''' Copies sprDOA rows 9 and 11 into column 2 of sprDEP and sprDCG. Source columns 1–3 land on
    ''' rows 10–12 and columns 4–6 on rows 14–16, so target row 13 is not written here.
    ''' </summary>
    Private Sub sprDOA_Change(sender As Object, e As ChangeEventArgs) Handles sprDOA.Change
        For i As Integer = 1 To 3
            sprDEP_Sheet1.Cells(i + 9, 2).Value = sprDOA_Sheet1.Cells(9, i).Value
            sprDCG_Sheet1.Cells(i + 9, 2).Value = sprDOA_Sheet1.Cells(11, i).Value
        Next
        For j As Integer = 4 To 6
            sprDEP_Sheet1.Cells(j + 10, 2).Value = sprDOA_Sheet1.Cells(9, j).Value
            sprDCG_Sheet1.Cells(j + 10, 2).Value = sprDOA_Sheet1.Cells(11, j).Value
        Next
    End Sub

    ''' <summary>
    ''' When the picked text has a dash, splits it so the part before the first dash stays in column
    ''' 0 and the next part goes to column 1. For example, "A - B" gives "A" and "B". Any text after
    ''' a second dash is dropped. Once split, column 0 has no dash, so a later close-up leaves it
    ''' unchanged.
    ''' </summary>
    Private Sub sprITR2SchdTR_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprITR2SchdTR.ComboCloseUp
        Dim str As String = ""
        If sprITR2SchdTR_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            str = sprITR2SchdTR_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchdTR_Sheet1.Cells(e.Row, 0).Text = Trim(Split(str, "-")(0))
            sprITR2SchdTR_Sheet1.Cells(e.Row, 1).Text = Trim(Split(str, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' Same split as the Schedule TR handler, and it then moves the active cell to column 2 whether
    ''' or not a split happened.
    ''' </summary>
    Private Sub sprSchITR2FAA_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprSchITR2FAA.ComboCloseUp
        Dim str As String = ""
        If sprSchITR2FAA_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            str = sprSchITR2FAA_Sheet1.Cells(e.Row, 0).Text
            sprSchITR2FAA_Sheet1.Cells(e.Row, 0).Text = Trim(Split(str, "-")(0))
            sprSchITR2FAA_Sheet1.Cells(e.Row, 1).Text = Trim(Split(str, "-")(1))
        End If
        sprSchITR2FAA_Sheet1.SetActiveCell(e.Row, 2)
    End Sub

    ''' <summary>
    ''' Same split-and-advance pattern as sprSchITR2FAA, applied to sprITR2SchFAB.
    ''' </summary>
    Private Sub sprSchITR2FAB_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprITR2SchFAB.ComboCloseUp
        Dim str As String = ""
        If sprITR2SchFAB_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            str = sprITR2SchFAB_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchFAB_Sheet1.Cells(e.Row, 0).Text = Trim(Split(str, "-")(0))
            sprITR2SchFAB_Sheet1.Cells(e.Row, 1).Text = Trim(Split(str, "-")(1))
        End If
        sprITR2SchFAB_Sheet1.SetActiveCell(e.Row, 2)
    End Sub

    ''' <summary>
    ''' Same split-and-advance pattern, applied to sprITR2SchFAC.
    ''' </summary>
    Private Sub sprSchITR2FAC_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprITR2SchFAC.ComboCloseUp
        Dim str As String = ""
        If sprITR2SchFAC_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            str = sprITR2SchFAC_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchFAC_Sheet1.Cells(e.Row, 0).Text = Trim(Split(str, "-")(0))
            sprITR2SchFAC_Sheet1.Cells(e.Row, 1).Text = Trim(Split(str, "-")(1))
        End If
        sprITR2SchFAC_Sheet1.SetActiveCell(e.Row, 2)
    End Sub

    ''' <summary>
    ''' Same split-and-advance pattern, applied to sprITR2SchFAD.
    ''' </summary>
    Private Sub sprSchITR2FAD_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprITR2SchFAD.ComboCloseUp
        Dim str As String = ""
        If sprITR2SchFAD_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            str = sprITR2SchFAD_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchFAD_Sheet1.Cells(e.Row, 0).Text = Trim(Split(str, "-")(0))
            sprITR2SchFAD_Sheet1.Cells(e.Row, 1).Text = Trim(Split(str, "-")(1))
        End If
        sprITR2SchFAD_Sheet1.SetActiveCell(e.Row, 2)
    End Sub

    ''' <summary>
    ''' Same split-and-advance pattern, applied to sprITR2SchFAF.
    ''' </summary>
    Private Sub sprSchITR2FAF_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprITR2SchFAF.ComboCloseUp
        Dim str As String = ""
        If sprITR2SchFAF_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            str = sprITR2SchFAF_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchFAF_Sheet1.Cells(e.Row, 0).Text = Trim(Split(str, "-")(0))
            sprITR2SchFAF_Sheet1.Cells(e.Row, 1).Text = Trim(Split(str, "-")(1))
        End If
        sprITR2SchFAF_Sheet1.SetActiveCell(e.Row, 2)
    End Sub

    Private Sub PicPrint_Click(sender As Object, e As System.EventArgs) Handles PicPrint.Click
        ' The wait cursor is set before WordPrint is called.
        Me.Cursor = Cursors.WaitCursor
        WordPrint()

    End Sub

    ' check deemedTax > GrossTaxLiability then Gross tax payble = deemedTax or otherwise gross tax liability
    Private Sub txtdeemedTax_TextChanged(sender As Object, e As EventArgs) Handles txtdeemedTax.TextChanged
        txtGrossTaxPayable.Text = IIf(Val(txtdeemedTax.Text) > Val(txtGrossTaxLiability.Text), Val(txtdeemedTax.Text), Val(txtGrossTaxLiability.Text))
        ' Records the deemed tax in row 0, column 5 of sprSchAMTC16. For example, a deemed tax of
        ' 5000 against a liability of 3000 makes the gross payable 5000.
        sprSchAMTC16_Sheet1.Cells(0, 5).Value = Val(txtdeemedTax.Text)
    End Sub

    ''' <summary>
    ''' Mirrors the deemed-tax handler with the same comparison, so the gross payable stays correct
    ''' whichever box changes. This one writes the liability to row 1, column 5 of sprSchAMTC16.
    ''' </summary>
    Private Sub txtGrossTaxLiability_TextChanged(sender As Object, e As EventArgs) Handles txtGrossTaxLiability.TextChanged
        txtGrossTaxPayable.Text = IIf(Val(txtdeemedTax.Text) > Val(txtGrossTaxLiability.Text), Val(txtdeemedTax.Text), Val(txtGrossTaxLiability.Text))
        sprSchAMTC16_Sheet1.Cells(1, 5).Value = Val(txtGrossTaxLiability.Text)
    End Sub

    ' calculation of balance tax taxesPaid - liability , 
    Private Sub txtAggregateLiability_TextChanged(sender As Object, e As EventArgs) Handles txtAggregateLiability.TextChanged
        txtTaxPayable.Text = IIf(Val(txtAggregateLiability.Text) > Val(txtTotalTaxesPaid.Text), Val(txtAggregateLiability.Text) - Val(txtTotalTaxesPaid.Text), 0)
        ' At most one of payable and refund is nonzero, and both are 0 when the two amounts are
        ' equal. For example, a liability of 12000 with 10000 paid gives a payable of 2000 and a
        ' refund of 0.
        txtRefund.Text = IIf(Val(txtAggregateLiability.Text) < Val(txtTotalTaxesPaid.Text), Val(txtTotalTaxesPaid.Text) - Val(txtAggregateLiability.Text), 0)
    End Sub

    ''' <summary>
    ''' Same two formulas as the liability handler, so the results update when either input changes.
    ''' </summary>
    Private Sub txtTotalTaxesPaid_TextChanged(sender As Object, e As EventArgs) Handles txtTotalTaxesPaid.TextChanged
        txtTaxPayable.Text = IIf(Val(txtAggregateLiability.Text) > Val(txtTotalTaxesPaid.Text), Val(txtAggregateLiability.Text) - Val(txtTotalTaxesPaid.Text), 0)
        txtRefund.Text = IIf(Val(txtAggregateLiability.Text) < Val(txtTotalTaxesPaid.Text), Val(txtTotalTaxesPaid.Text) - Val(txtAggregateLiability.Text), 0)
    End Sub
    ''' <summary>
    ''' After building the designer controls, attaches the form to frmMain as an MDI child unless
    ''' software is "IT", in which case the form opens on its own.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If software <> "IT" Then Me.MdiParent = frmMain
    End Sub
#End Region

    ''' <summary>
    ''' When the Advance event reports a forward move, adds a row so the user can keep entering data
    ''' past the last row.
    ''' </summary>
    Private Sub sprMinorIncome_Advance(sender As Object, e As AdvanceEventArgs) Handles sprMinorIncome.Advance
        If e.AdvanceNext Then
            sprMinorIncome_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Grows the income grid by one row on a forward advance, the same way as the minor-income
    ''' grid.
    ''' </summary>
    Private Sub sprIncChargebleIT3_Advance(sender As Object, e As AdvanceEventArgs) Handles sprIncChargebleIT3.Advance
        If e.AdvanceNext Then
            sprIncChargebleIT3_Sheet1.RowCount += 1
        End If
    End Sub

    Dim mcbBusinessCode As MultiColumnComboBoxCellType = New MultiColumnComboBoxCellType

End Class
