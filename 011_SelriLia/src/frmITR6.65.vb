' Copies the profit-and-loss figures entered on the sprPLAccount_Sheet1 grid, plus up to four
' detail grids (sprPLDetails1 to 4), into named text objects of the Crystal Reports document held
' in TPITRMod1.ReportToPreview. Each amount passes through TPITRMod1.SetCrText with the report, a
' field name and a cell value. Each detail grid either fills a small set of numbered detail fields
' or turns on an attachment note in a named report section. The report must already be loaded into
' ReportToPreview before PreviewPartAPL runs, because the sub writes into its ReportDefinition and
' fields directly.
Imports System.Data.OleDb
Imports System.Xml.XPath
Imports VB = Microsoft.VisualBasic
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports SelriLia.ModMain


Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills page 2 of Part A P&amp;L. Most lines follow one rule: field txtPLn gets row n-1 of
    ''' column C, so txtPL3 takes row 2 and txtPL142 takes row 141. The exceptions are noted where
    ''' they occur. Rows are read in ascending order, but each write is independent, so the order
    ''' has no effect on the result.
    ''' </summary>
    Private Sub PreviewPartAPL()
        ' Under On Error Resume Next, a failing call skips to the next statement without any
        ' report. A field name missing from the report layout, or an unreadable cell, leaves that
        ' one field unset while the rest still fill. It also means a typo in a field name goes
        ' unnoticed.
        On Error Resume Next
        Dim C As Integer
        ' Every amount below is read from column index 5 of sprPLAccount_Sheet1. To read a
        ' different column, change only this value.
        C = 5

        'P&L Part A Page 2
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL3", sprPLAccount_Sheet1.Cells(2, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL4", sprPLAccount_Sheet1.Cells(3, C).Value)

        'XC

        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtOtherOperatingRevenueiiic", sprPLAccount_Sheet1.Cells(4, C).Text)

        ' With fewer than 3 non-empty detail rows, the details are printed inline and the "attach"
        ' note is hidden. With 3 or more, the note is shown and no detail fields are written, so
        ' they keep whatever the report layout holds.
        If sprPLDetails1_Sheet1.NonEmptyRowCount < 3 Then
            TPITRMod1.ReportToPreview.ReportDefinition.Sections("DetailSection3").ReportObjects("txtRevenuesAttach").ObjectFormat.EnableSuppress = True
            For I As Short = 0 To sprPLDetails1_Sheet1.NonEmptyRowCount - 1
                ' Column 0 of the detail grid holds the description and column 1 the amount. Both
                ' are copied as displayed text, and the field suffix is I+1 because the report
                ' fields are numbered from 1.
                TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtRevenuesDetail" & (I + 1).ToString, sprPLDetails1_Sheet1.Cells(I, 0).Text)
                TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtOtherOperatingRevenue" & (I + 1).ToString, sprPLDetails1_Sheet1.Cells(I, 1).Text)
            Next
        Else
            ' Un-suppressing the note is what tells the reader the details are listed elsewhere.
            ' Without this branch, a long list would print with neither its rows nor the note.
            TPITRMod1.ReportToPreview.ReportDefinition.Sections("DetailSection3").ReportObjects("txtRevenuesAttach").ObjectFormat.EnableSuppress = False
        End If

        ' Like row 4, row 5 is sent as .Text rather than .Value. All other sprPLAccount_Sheet1
        ' rows in this sub use .Value.
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL6", sprPLAccount_Sheet1.Cells(5, C).Text)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL7", sprPLAccount_Sheet1.Cells(6, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL8", sprPLAccount_Sheet1.Cells(7, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL10", sprPLAccount_Sheet1.Cells(9, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL11", sprPLAccount_Sheet1.Cells(10, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL12", sprPLAccount_Sheet1.Cells(11, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL13", sprPLAccount_Sheet1.Cells(12, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL14", sprPLAccount_Sheet1.Cells(13, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL15", sprPLAccount_Sheet1.Cells(14, C).Value)

        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL17", sprPLAccount_Sheet1.Cells(16, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL18", sprPLAccount_Sheet1.Cells(17, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL19", sprPLAccount_Sheet1.Cells(18, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL20", sprPLAccount_Sheet1.Cells(19, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL21", sprPLAccount_Sheet1.Cells(20, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL22", sprPLAccount_Sheet1.Cells(21, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL23", sprPLAccount_Sheet1.Cells(22, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL24", sprPLAccount_Sheet1.Cells(23, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL25", sprPLAccount_Sheet1.Cells(24, C).Value)

        ' Row 25 goes to a specially named field instead of the txtPLn rule. txtPL27 then resumes
        ' the pattern with row 26.
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPLAnyOtherIncomeXC", sprPLAccount_Sheet1.Cells(25, C).Value)

        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL27", sprPLAccount_Sheet1.Cells(26, C).Value)

        ' Same threshold and inline-or-attach logic as the revenue details, applied to
        ' sprPLDetails2_Sheet1. Here the note object sits in DetailSection9, so a layout change
        ' that moves txtIncomeAttach must also change this section name.
        If sprPLDetails2_Sheet1.NonEmptyRowCount < 3 Then
            TPITRMod1.ReportToPreview.ReportDefinition.Sections("DetailSection9").ReportObjects("txtIncomeAttach").ObjectFormat.EnableSuppress = True
            For I As Short = 0 To sprPLDetails2_Sheet1.NonEmptyRowCount - 1
                TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtIncomeDetail" & (I + 1).ToString, sprPLDetails2_Sheet1.Cells(I, 0).Text)
                TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPLAnyOtherIncome" & (I + 1).ToString, sprPLDetails2_Sheet1.Cells(I, 1).Text)
            Next
        Else
            TPITRMod1.ReportToPreview.ReportDefinition.Sections("DetailSection9").ReportObjects("txtIncomeAttach").ObjectFormat.EnableSuppress = False
        End If

        ' Row 27 is not read here; the mapping skips from row 26 to row 28.
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL29", sprPLAccount_Sheet1.Cells(28, C).Value)

        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL30", sprPLAccount_Sheet1.Cells(29, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL31", sprPLAccount_Sheet1.Cells(30, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL32", sprPLAccount_Sheet1.Cells(31, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL33", sprPLAccount_Sheet1.Cells(32, C).Value)

        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL35", sprPLAccount_Sheet1.Cells(34, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL36", sprPLAccount_Sheet1.Cells(35, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL37", sprPLAccount_Sheet1.Cells(36, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL38", sprPLAccount_Sheet1.Cells(37, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL39", sprPLAccount_Sheet1.Cells(38, C).Value)

        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL41", sprPLAccount_Sheet1.Cells(40, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL42", sprPLAccount_Sheet1.Cells(41, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL43", sprPLAccount_Sheet1.Cells(42, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL44", sprPLAccount_Sheet1.Cells(43, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL45", sprPLAccount_Sheet1.Cells(44, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL46", sprPLAccount_Sheet1.Cells(45, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL47", sprPLAccount_Sheet1.Cells(46, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL48", sprPLAccount_Sheet1.Cells(47, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL49", sprPLAccount_Sheet1.Cells(48, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL50", sprPLAccount_Sheet1.Cells(49, C).Value)

        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL51", sprPLAccount_Sheet1.Cells(50, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL52", sprPLAccount_Sheet1.Cells(51, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL53", sprPLAccount_Sheet1.Cells(52, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL54", sprPLAccount_Sheet1.Cells(53, C).Value)

        'XC1 Total (Amount)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL56", sprPLAccount_Sheet1.Cells(55, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL57", sprPLAccount_Sheet1.Cells(56, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL58", sprPLAccount_Sheet1.Cells(57, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL59", sprPLAccount_Sheet1.Cells(58, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL60", sprPLAccount_Sheet1.Cells(59, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL61", sprPLAccount_Sheet1.Cells(60, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL62", sprPLAccount_Sheet1.Cells(61, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL63", sprPLAccount_Sheet1.Cells(62, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL64", sprPLAccount_Sheet1.Cells(63, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL65", sprPLAccount_Sheet1.Cells(64, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL66", sprPLAccount_Sheet1.Cells(65, C).Value)
        ' The sequence jumps from txtPL66 (row 65) to txtPL70 (row 69). Rows 66 and 67 are handled
        ' by the Yes/No block below, and row 68 is not read.
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL70", sprPLAccount_Sheet1.Cells(69, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL71", sprPLAccount_Sheet1.Cells(70, C).Value)

        ' Row 66 is compared as display text, with exact case, to "Yes" or "No". On "Yes", the
        ' character ü goes into the Yes box and row 67's amount goes to txtPL68. On "No", only the
        ' No box is marked. Any other text, including an empty cell, leaves both boxes and txtPL68
        ' untouched.
        If sprPLAccount_Sheet1.Cells(66, C).Text = "Yes" Then
            TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL67yes", "ü")
            TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL68", sprPLAccount_Sheet1.Cells(67, C).Value)
        ElseIf sprPLAccount_Sheet1.Cells(66, C).Text = "No" Then
            ' txtPL68 is not written on "No", so the report shows whatever that field held before.
            TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL67No", "ü")
        End If
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL72", sprPLAccount_Sheet1.Cells(71, C).Value)
        ' The offset changes here. txtPL74 reads row 72, not row 73, and the next lines keep that
        ' offset of two up to txtPL81, which reads row 79.
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL74", sprPLAccount_Sheet1.Cells(72, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL75", sprPLAccount_Sheet1.Cells(73, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL76", sprPLAccount_Sheet1.Cells(74, C).Value)
        'XC2 Total (Amount)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL77", sprPLAccount_Sheet1.Cells(75, C).Value)
        'XC3 Total (Amount)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL78", sprPLAccount_Sheet1.Cells(76, C).Value)
        'XC4 Total (Amount)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL79", sprPLAccount_Sheet1.Cells(77, C).Value)
        'XC5 Total (Amount)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL80", sprPLAccount_Sheet1.Cells(78, C).Value)

        'XC6 Total (Amount)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL81", sprPLAccount_Sheet1.Cells(79, C).Value)
        ' The offset returns to one: txtPL82 reads row 81, so row 80 of the grid is never copied
        ' to the report. The same field can be missed when inserting a row in the grid.
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL82", sprPLAccount_Sheet1.Cells(81, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL83", sprPLAccount_Sheet1.Cells(82, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL84", sprPLAccount_Sheet1.Cells(83, C).Value)

        'XC7 Total (Amount)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL86", sprPLAccount_Sheet1.Cells(85, C).Value)
        'XC8 Total (Amount)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL87", sprPLAccount_Sheet1.Cells(86, C).Value)
        'XC9 Total (Amount)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL88", sprPLAccount_Sheet1.Cells(87, C).Value)

        'Total (Amount)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL90", sprPLAccount_Sheet1.Cells(89, C).Value)
        ' The mapping skips from txtPL88 (row 87) to txtPL90 (row 89), so row 88 is not read.
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL91", sprPLAccount_Sheet1.Cells(90, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL92", sprPLAccount_Sheet1.Cells(91, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL93", sprPLAccount_Sheet1.Cells(92, C).Value)
        'in sec
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL94", sprPLAccount_Sheet1.Cells(93, C).Value)
        'out sec
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL95", sprPLAccount_Sheet1.Cells(94, C).Value)

        'XC1 Total (Amount)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL96", sprPLAccount_Sheet1.Cells(95, C).Value)
        'XC2 Total (Amount)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL97", sprPLAccount_Sheet1.Cells(96, C).Value)
        'XC3 Total (Amount)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL98", sprPLAccount_Sheet1.Cells(97, C).Value)
        'XC4 Total (Amount)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL99", sprPLAccount_Sheet1.Cells(98, C).Value)
        'XC5 Total (Amount)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL100", sprPLAccount_Sheet1.Cells(99, C).Value)

        'XC6 Total (Amount)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL101", sprPLAccount_Sheet1.Cells(100, C).Value)
        'XC7 Total (Amount)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL102", sprPLAccount_Sheet1.Cells(101, C).Value)
        'XC8 Total (Amount)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL103", sprPLAccount_Sheet1.Cells(102, C).Value)

        'Total (Amount)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL105", sprPLAccount_Sheet1.Cells(104, C).Value)
        ' The txtPL104 field and grid row 103 are not used; txtPL105 reads row 104.
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL106", sprPLAccount_Sheet1.Cells(105, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL107", sprPLAccount_Sheet1.Cells(106, C).Value)

        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL108", sprPLAccount_Sheet1.Cells(107, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL109", sprPLAccount_Sheet1.Cells(108, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL110", sprPLAccount_Sheet1.Cells(109, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL111", sprPLAccount_Sheet1.Cells(110, C).Value)

        ' The expense details use the same fewer-than-3 rule, with the attach note in
        ' secPartA_ProfitLoss1. The bad-debt block below uses the same section too, so both notes
        ' are toggled within one report section.
        If sprPLDetails3_Sheet1.NonEmptyRowCount < 3 Then
            TPITRMod1.ReportToPreview.ReportDefinition.Sections("secPartA_ProfitLoss1").ReportObjects("txtExpensesAttach").ObjectFormat.EnableSuppress = True
            ' With a count of 1, only txtExpensesDetail1 and txtOtherExpensesAmount1 are filled.
            ' Any higher-numbered detail fields on the report keep their existing content.
            For I As Short = 0 To sprPLDetails3_Sheet1.NonEmptyRowCount - 1
                TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtExpensesDetail" & (I + 1).ToString, sprPLDetails3_Sheet1.Cells(I, 0).Text)
                TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtOtherExpensesAmount" & (I + 1).ToString, sprPLDetails3_Sheet1.Cells(I, 1).Text)
            Next
        Else
            TPITRMod1.ReportToPreview.ReportDefinition.Sections("secPartA_ProfitLoss1").ReportObjects("txtExpensesAttach").ObjectFormat.EnableSuppress = False
        End If

        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL112", sprPLAccount_Sheet1.Cells(111, C).Value)

        'P&L Other Expenses iiiae.Others (Describe and give details) x-Attach separate sheet giving details
        If sprPLDetails4_Sheet1.NonEmptyRowCount < 4 Then
            TPITRMod1.ReportToPreview.ReportDefinition.Sections("secPartA_ProfitLoss1").ReportObjects("txtBadAttach").ObjectFormat.EnableSuppress = True
            For I As Short = 0 To sprPLDetails4_Sheet1.NonEmptyRowCount - 1
                TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtBadDetail" & (I + 1).ToString, sprPLDetails4_Sheet1.Cells(I, 0).Text)
                TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtBadDebtAmount" & (I + 1).ToString, sprPLDetails4_Sheet1.Cells(I, 1).Text)
            Next
        Else
            TPITRMod1.ReportToPreview.ReportDefinition.Sections("secPartA_ProfitLoss1").ReportObjects("txtBadAttach").ObjectFormat.EnableSuppress = False
        End If

        'P&L Other Expenses iiiae.Others (Describe and give details) x-Bad debts
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL114", sprPLAccount_Sheet1.Cells(113, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL115", sprPLAccount_Sheet1.Cells(114, C).Value)
        ' Row 115 goes to txtTotPL116, which breaks the txtPLn naming. The row-to-number relation
        ' (n-1) still holds.
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtTotPL116", sprPLAccount_Sheet1.Cells(115, C).Value)

        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL117", sprPLAccount_Sheet1.Cells(116, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL118", sprPLAccount_Sheet1.Cells(117, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL119", sprPLAccount_Sheet1.Cells(118, C).Value)

        ' Row 119 (field txtPL120) is skipped between txtPL119 and txtPL121.
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL121", sprPLAccount_Sheet1.Cells(120, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL122", sprPLAccount_Sheet1.Cells(121, C).Value)

        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL123", sprPLAccount_Sheet1.Cells(122, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL124", sprPLAccount_Sheet1.Cells(123, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL125", sprPLAccount_Sheet1.Cells(124, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL126", sprPLAccount_Sheet1.Cells(125, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL127", sprPLAccount_Sheet1.Cells(126, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL128", sprPLAccount_Sheet1.Cells(127, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL129", sprPLAccount_Sheet1.Cells(128, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL130", sprPLAccount_Sheet1.Cells(129, C).Value)

        ' Row 130 (txtPL131) is skipped. Later, row 137 (txtPL138) is skipped between txtPL137 and
        ' txtPL139.
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL132", sprPLAccount_Sheet1.Cells(131, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL133", sprPLAccount_Sheet1.Cells(132, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL134", sprPLAccount_Sheet1.Cells(133, C).Value)

        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL135", sprPLAccount_Sheet1.Cells(134, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL136", sprPLAccount_Sheet1.Cells(135, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL137", sprPLAccount_Sheet1.Cells(136, C).Value)

        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL139", sprPLAccount_Sheet1.Cells(138, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL140", sprPLAccount_Sheet1.Cells(139, C).Value)
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL141", sprPLAccount_Sheet1.Cells(140, C).Value)

        ' Row 141 is the last grid row read. Rows beyond it on sprPLAccount_Sheet1 do not reach
        ' this page of the report.
        TPITRMod1.SetCrText(TPITRMod1.ReportToPreview, "txtPL142", sprPLAccount_Sheet1.Cells(141, C).Value)

    End Sub

End Class
