' Recalculates the derived rows of column 5 in the sprSchBP grid after each edit, then passes one
' resulting total to BPSetOff. Input rows feed subtotals, and the subtotals feed grand totals.
' Each sum is computed in an order where every row it reads has already been refreshed. Option
' Strict Off lets Val take the Object cell values and lets IIf's Object result be added to
' numbers.
Option Strict Off
Option Explicit On

Imports BL
Imports BO
Imports Config.AppConfig
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports ElvaTec
Imports FarPoint.Win.Spread
Imports Microsoft.Office.Interop
Imports Microsoft.VisualBasic
Imports Microsoft.Win32
Imports SAD
Imports System
Imports System.Data.OleDb
Imports System.Drawing.Color
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Web.UI.WebControls
Imports System.Windows.Forms

Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

	''' <summary>
	''' Runs on every Change event of the grid, so every derived row in column 5 is rebuilt from
	''' scratch, whichever cell was edited. Val reads blank or non-numeric text as zero, so empty
	''' input rows do not break the sums.
	''' </summary>
	Private Sub sprSchBP_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSchBP.Change

		' Rows 2, 3 and 10–12 are mirrored into rows 101, 106 and 83–85. This has to happen before
		' rows 90, 104 and 109 sum those copies below.
		sprSchBP_Sheet1.Cells(101, 5).Value = Val(sprSchBP_Sheet1.Cells(2, 5).Value)
		sprSchBP_Sheet1.Cells(106, 5).Value = Val(sprSchBP_Sheet1.Cells(3, 5).Value)
		sprSchBP_Sheet1.Cells(83, 5).Value = Val(sprSchBP_Sheet1.Cells(10, 5).Value)
		sprSchBP_Sheet1.Cells(84, 5).Value = Val(sprSchBP_Sheet1.Cells(11, 5).Value)
		sprSchBP_Sheet1.Cells(85, 5).Value = Val(sprSchBP_Sheet1.Cells(12, 5).Value)
		' Subtotals 17, 23 and 28 must be computed before row 29, which subtracts them.
		sprSchBP_Sheet1.Cells(17, 5).Value = Val(sprSchBP_Sheet1.Cells(10, 5).Value) + Val(sprSchBP_Sheet1.Cells(11, 5).Value) + Val(sprSchBP_Sheet1.Cells(12, 5).Value) + Val(sprSchBP_Sheet1.Cells(13, 5).Value) + Val(sprSchBP_Sheet1.Cells(14, 5).Value) + Val(sprSchBP_Sheet1.Cells(15, 5).Value) + Val(sprSchBP_Sheet1.Cells(16, 5).Value)
		sprSchBP_Sheet1.Cells(23, 5).Value = Val(sprSchBP_Sheet1.Cells(18, 5).Value) + Val(sprSchBP_Sheet1.Cells(19, 5).Value) + Val(sprSchBP_Sheet1.Cells(20, 5).Value) + Val(sprSchBP_Sheet1.Cells(21, 5).Value) + Val(sprSchBP_Sheet1.Cells(22, 5).Value)
		sprSchBP_Sheet1.Cells(28, 5).Value = Val(sprSchBP_Sheet1.Cells(25, 5).Value) + Val(sprSchBP_Sheet1.Cells(26, 5).Value) + Val(sprSchBP_Sheet1.Cells(27, 5).Value)
		' Row 29 is row 1 less rows 2–9 and the three subtotals. For example, row 1 = 1000, rows
		' 2–9 summing to 300 and subtotals summing to 200 give 500.
		sprSchBP_Sheet1.Cells(29, 5).Value = Val(sprSchBP_Sheet1.Cells(1, 5).Value) - Val(sprSchBP_Sheet1.Cells(2, 5).Value) - Val(sprSchBP_Sheet1.Cells(3, 5).Value) - Val(sprSchBP_Sheet1.Cells(4, 5).Value) - Val(sprSchBP_Sheet1.Cells(5, 5).Value) - Val(sprSchBP_Sheet1.Cells(6, 5).Value) - Val(sprSchBP_Sheet1.Cells(7, 5).Value) - Val(sprSchBP_Sheet1.Cells(8, 5).Value) - Val(sprSchBP_Sheet1.Cells(9, 5).Value) - Val(sprSchBP_Sheet1.Cells(17, 5).Value) - Val(sprSchBP_Sheet1.Cells(23, 5).Value) - Val(sprSchBP_Sheet1.Cells(28, 5).Value)
		sprSchBP_Sheet1.Cells(38, 5).Value = Val(sprSchBP_Sheet1.Cells(30, 5).Value) + Val(sprSchBP_Sheet1.Cells(31, 5).Value) + Val(sprSchBP_Sheet1.Cells(32, 5).Value) + Val(sprSchBP_Sheet1.Cells(33, 5).Value) + Val(sprSchBP_Sheet1.Cells(34, 5).Value) + Val(sprSchBP_Sheet1.Cells(35, 5).Value) + Val(sprSchBP_Sheet1.Cells(36, 5).Value) + Val(sprSchBP_Sheet1.Cells(37, 5).Value)
		' Row 39 adds subtotal 38 to row 29, and row 45 then adds row 40 and subtracts row 44.
		' Both rows 38 and 44 are refreshed just before they are used.
		sprSchBP_Sheet1.Cells(39, 5).Value = Val(sprSchBP_Sheet1.Cells(29, 5).Value) + Val(sprSchBP_Sheet1.Cells(38, 5).Value)
		sprSchBP_Sheet1.Cells(44, 5).Value = Val(sprSchBP_Sheet1.Cells(42, 5).Value) + Val(sprSchBP_Sheet1.Cells(43, 5).Value)
		sprSchBP_Sheet1.Cells(45, 5).Value = Val(sprSchBP_Sheet1.Cells(39, 5).Value) + Val(sprSchBP_Sheet1.Cells(40, 5).Value) - Val(sprSchBP_Sheet1.Cells(44, 5).Value)
		sprSchBP_Sheet1.Cells(62, 5).Value = Val(sprSchBP_Sheet1.Cells(53, 5).Value) + Val(sprSchBP_Sheet1.Cells(54, 5).Value) + Val(sprSchBP_Sheet1.Cells(55, 5).Value) + Val(sprSchBP_Sheet1.Cells(56, 5).Value) + Val(sprSchBP_Sheet1.Cells(57, 5).Value) + Val(sprSchBP_Sheet1.Cells(58, 5).Value) + Val(sprSchBP_Sheet1.Cells(59, 5).Value) + Val(sprSchBP_Sheet1.Cells(60, 5).Value) + Val(sprSchBP_Sheet1.Cells(61, 5).Value)
		sprSchBP_Sheet1.Cells(70, 5).Value = Val(sprSchBP_Sheet1.Cells(65, 5).Value) + Val(sprSchBP_Sheet1.Cells(66, 5).Value) + Val(sprSchBP_Sheet1.Cells(67, 5).Value) + Val(sprSchBP_Sheet1.Cells(68, 5).Value) + Val(sprSchBP_Sheet1.Cells(69, 5).Value)
		' Row 72 combines single rows 46–51, 63, 64 and 71 with subtotals 62 and 70, which were
		' computed on the two preceding lines.
		sprSchBP_Sheet1.Cells(72, 5).Value = Val(sprSchBP_Sheet1.Cells(46, 5).Value) + Val(sprSchBP_Sheet1.Cells(47, 5).Value) + Val(sprSchBP_Sheet1.Cells(48, 5).Value) + Val(sprSchBP_Sheet1.Cells(49, 5).Value) + Val(sprSchBP_Sheet1.Cells(50, 5).Value) + Val(sprSchBP_Sheet1.Cells(51, 5).Value) + Val(sprSchBP_Sheet1.Cells(62, 5).Value) + Val(sprSchBP_Sheet1.Cells(63, 5).Value) + Val(sprSchBP_Sheet1.Cells(64, 5).Value) + Val(sprSchBP_Sheet1.Cells(70, 5).Value) + Val(sprSchBP_Sheet1.Cells(71, 5).Value)
		sprSchBP_Sheet1.Cells(80, 5).Value = Val(sprSchBP_Sheet1.Cells(73, 5).Value) + Val(sprSchBP_Sheet1.Cells(74, 5).Value) + Val(sprSchBP_Sheet1.Cells(75, 5).Value) + Val(sprSchBP_Sheet1.Cells(76, 5).Value) + Val(sprSchBP_Sheet1.Cells(77, 5).Value) + Val(sprSchBP_Sheet1.Cells(78, 5).Value) + Val(sprSchBP_Sheet1.Cells(79, 5).Value)
		' Row 81 carries row 45 forward, adds row 72 and subtracts row 80.
		sprSchBP_Sheet1.Cells(81, 5).Value = Val(sprSchBP_Sheet1.Cells(45, 5).Value) + Val(sprSchBP_Sheet1.Cells(72, 5).Value) - Val(sprSchBP_Sheet1.Cells(80, 5).Value)
		sprSchBP_Sheet1.Cells(90, 5).Value = Val(sprSchBP_Sheet1.Cells(83, 5).Value) + Val(sprSchBP_Sheet1.Cells(84, 5).Value) + Val(sprSchBP_Sheet1.Cells(85, 5).Value) + Val(sprSchBP_Sheet1.Cells(86, 5).Value) + Val(sprSchBP_Sheet1.Cells(87, 5).Value) + Val(sprSchBP_Sheet1.Cells(88, 5).Value) + Val(sprSchBP_Sheet1.Cells(89, 5).Value)
		' Row 91 is copied into row 97 so that it enters the row 98 total alongside rows 92–96.
		sprSchBP_Sheet1.Cells(91, 5).Value = Val(sprSchBP_Sheet1.Cells(81, 5).Value) + Val(sprSchBP_Sheet1.Cells(90, 5).Value)
		sprSchBP_Sheet1.Cells(97, 5).Value = Val(sprSchBP_Sheet1.Cells(91, 5).Value)
		sprSchBP_Sheet1.Cells(98, 5).Value = Val(sprSchBP_Sheet1.Cells(92, 5).Value) + Val(sprSchBP_Sheet1.Cells(93, 5).Value) + Val(sprSchBP_Sheet1.Cells(94, 5).Value) + Val(sprSchBP_Sheet1.Cells(95, 5).Value) + Val(sprSchBP_Sheet1.Cells(96, 5).Value) + Val(sprSchBP_Sheet1.Cells(97, 5).Value)
		' Row 104 is row 101 (the mirror of row 2) plus row 102, less row 103. Row 111 is built
		' the same way from rows 106–110.
		sprSchBP_Sheet1.Cells(104, 5).Value = Val(sprSchBP_Sheet1.Cells(101, 5).Value) + Val(sprSchBP_Sheet1.Cells(102, 5).Value) - Val(sprSchBP_Sheet1.Cells(103, 5).Value)
		sprSchBP_Sheet1.Cells(109, 5).Value = Val(sprSchBP_Sheet1.Cells(106, 5).Value) + Val(sprSchBP_Sheet1.Cells(107, 5).Value) + Val(sprSchBP_Sheet1.Cells(108, 5).Value)
		sprSchBP_Sheet1.Cells(111, 5).Value = Val(sprSchBP_Sheet1.Cells(109, 5).Value) - Val(sprSchBP_Sheet1.Cells(110, 5).Value)
		' Negative values in rows 104 and 111 count as zero here, while row 98 is added as is. For
		' example, 98 = 500, 104 = -200 and 111 = 300 give 800.
		sprSchBP_Sheet1.Cells(112, 5).Value = Val(sprSchBP_Sheet1.Cells(98, 5).Value) + IIf(Val(sprSchBP_Sheet1.Cells(104, 5).Value) < 0, 0, Val(sprSchBP_Sheet1.Cells(104, 5).Value)) + IIf(Val(sprSchBP_Sheet1.Cells(111, 5).Value) < 0, 0, Val(sprSchBP_Sheet1.Cells(111, 5).Value))

		' Runs only after every total is refreshed. It is passed the raw row 98 cell value, not
		' the row 112 result.
		BPSetOff(sprSchBP_Sheet1.Cells(98, 5).Value)

	End Sub

End Class
