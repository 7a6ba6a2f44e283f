' Recalculates the sprDOA grid each time it changes, treating each of columns 2 to 7 as a separate
' set of figures, then copies selected results into the sprDEP and sprDCG grids through
' Cal_DEP_DCG. Changes on sprDCG and sprDEP in turn forward their row 13 totals to sprSTCG and
' sprSchBP. Each derived row reads rows computed earlier in the same pass, so rows 3 and 6 must
' come before row 15, and row 9 before rows 11 and 15.
Option Strict Off
Option Explicit On
Imports System.IO.StringWriter
Partial Public Class frmITR6_19
	Inherits System.Windows.Forms.Form

	Private Sub sprDOA_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDOA.Change
        Dim RowNos As Short
        Dim RowB8 As Double
		' RowNos is used as the column index; the row positions within each column are fixed.
		For RowNos = 2 To 7
			sprDOA_Sheet1.Cells(3, RowNos).Value = Val(sprDOA_Sheet1.Cells(0, RowNos).Value) + Val(sprDOA_Sheet1.Cells(1, RowNos).Value) - Val(sprDOA_Sheet1.Cells(2, RowNos).Value)
			If Val(sprDOA_Sheet1.Cells(3, RowNos).Value) < 0 Then
				sprDOA_Sheet1.Cells(3, RowNos).Value = 0
			End If
			' RowB8 is the amount by which row 2 exceeds rows 0 and 1 together, the part lost when
			' row 3 was floored at 0.
			RowB8 = Val(sprDOA_Sheet1.Cells(2, RowNos).Value) - Val(sprDOA_Sheet1.Cells(1, RowNos).Value) - Val(sprDOA_Sheet1.Cells(0, RowNos).Value)
			' The shortfall is taken out of row 4 minus row 5. For example, rows 0, 1 and 2 of
			' 100, 20 and 150 give row 3 = 0 and RowB8 = 30, so rows 4 and 5 of 80 and 10 give row
			' 6 = 80 - 10 - 30 = 40.
			sprDOA_Sheet1.Cells(6, RowNos).Value = IIf(Val(sprDOA_Sheet1.Cells(4, RowNos).Value) - Val(sprDOA_Sheet1.Cells(5, RowNos).Value) < 0, 0, If(RowB8 > 0, Val(sprDOA_Sheet1.Cells(4, RowNos).Value) - Val(sprDOA_Sheet1.Cells(5, RowNos).Value) - RowB8, Val(sprDOA_Sheet1.Cells(4, RowNos).Value) - Val(sprDOA_Sheet1.Cells(5, RowNos).Value)))
			If Val(sprDOA_Sheet1.Cells(6, RowNos).Value) < 0 Then
				sprDOA_Sheet1.Cells(6, RowNos).Value = 0
			End If


			' This sits inside the loop, so with the box checked DOACalculation runs once per
			' column pass, each time for the edited column.
			If chkAutoCalculatrDEM.Checked = True And sprDOA_Sheet1.ActiveColumnIndex > 0 Then
				DOACalculation(e.Column)
			End If
			sprDOA_Sheet1.Cells(9, RowNos).Value = Val(sprDOA_Sheet1.Cells(7, RowNos).Value) + Val(sprDOA_Sheet1.Cells(8, RowNos).Value)
			sprDOA_Sheet1.Cells(11, RowNos).Value = Val(sprDOA_Sheet1.Cells(9, RowNos).Value) - Val(sprDOA_Sheet1.Cells(10, RowNos).Value)
			' A nonzero row 14 forces row 15 to 0. Otherwise row 15 is row 3 plus row 6, or plus
			' row 4 minus row 5 when row 6 is 0, less row 9, floored at 0.
			If Val(sprDOA_Sheet1.Cells(14, RowNos).Value) = 0 Then
				If Val(sprDOA_Sheet1.Cells(6, RowNos).Value) = 0 Then
					sprDOA_Sheet1.Cells(15, RowNos).Value = IIf(Val(sprDOA_Sheet1.Cells(3, RowNos).Value) + Val(sprDOA_Sheet1.Cells(4, RowNos).Value) - Val(sprDOA_Sheet1.Cells(5, RowNos).Value) - Val(sprDOA_Sheet1.Cells(9, RowNos).Value) < 0, 0, Val(sprDOA_Sheet1.Cells(3, RowNos).Value) + Val(sprDOA_Sheet1.Cells(4, RowNos).Value) - Val(sprDOA_Sheet1.Cells(5, RowNos).Value) - Val(sprDOA_Sheet1.Cells(9, RowNos).Value))
				Else
					sprDOA_Sheet1.Cells(15, RowNos).Value = IIf(Val(sprDOA_Sheet1.Cells(3, RowNos).Value) + Val(sprDOA_Sheet1.Cells(6, RowNos).Value) - Val(sprDOA_Sheet1.Cells(9, RowNos).Value) < 0, 0, Val(sprDOA_Sheet1.Cells(3, RowNos).Value) + Val(sprDOA_Sheet1.Cells(6, RowNos).Value) - Val(sprDOA_Sheet1.Cells(9, RowNos).Value))
				End If
			Else
				sprDOA_Sheet1.Cells(15, RowNos).Value = 0
			End If
		Next RowNos
		' Column 1 of row 15 just mirrors row 0 of that column.
		sprDOA_Sheet1.Cells(15, 1).Value = Val(sprDOA_Sheet1.Cells(0, 1).Value)
		Cal_DEP_DCG()

	End Sub
	''' <summary>
	''' Fills column 2 of sprDEP and sprDCG. Rows 1-3 come from sprDPM columns 1-3 (row 15 for DEP,
	''' row 18 for DCG), and rows 6-8 and 10-12 come from sprDOA columns 2-7 (row 11 for DEP, row 14
	''' for DCG).
	''' </summary>
	Private Sub Cal_DEP_DCG()

		sprDEP_Sheet1.Cells(1, 2).Value = Val(sprDPM_Sheet1.Cells(15, 1).Value)
		sprDEP_Sheet1.Cells(2, 2).Value = Val(sprDPM_Sheet1.Cells(15, 2).Value)
		sprDEP_Sheet1.Cells(3, 2).Value = Val(sprDPM_Sheet1.Cells(15, 3).Value)

		sprDEP_Sheet1.Cells(6, 2).Value = Val(sprDOA_Sheet1.Cells(11, 2).Value)
		sprDEP_Sheet1.Cells(7, 2).Value = Val(sprDOA_Sheet1.Cells(11, 3).Value)
		sprDEP_Sheet1.Cells(8, 2).Value = Val(sprDOA_Sheet1.Cells(11, 4).Value)

		sprDEP_Sheet1.Cells(10, 2).Value = Val(sprDOA_Sheet1.Cells(11, 5).Value)
		sprDEP_Sheet1.Cells(11, 2).Value = Val(sprDOA_Sheet1.Cells(11, 6).Value)
		sprDEP_Sheet1.Cells(12, 2).Value = Val(sprDOA_Sheet1.Cells(11, 7).Value)


		sprDCG_Sheet1.Cells(1, 2).Value = Val(sprDPM_Sheet1.Cells(18, 1).Value)
		sprDCG_Sheet1.Cells(2, 2).Value = Val(sprDPM_Sheet1.Cells(18, 2).Value)
		sprDCG_Sheet1.Cells(3, 2).Value = Val(sprDPM_Sheet1.Cells(18, 3).Value)

		sprDCG_Sheet1.Cells(6, 2).Value = Val(sprDOA_Sheet1.Cells(14, 2).Value)
		sprDCG_Sheet1.Cells(7, 2).Value = Val(sprDOA_Sheet1.Cells(14, 3).Value)
		sprDCG_Sheet1.Cells(8, 2).Value = Val(sprDOA_Sheet1.Cells(14, 4).Value)

		sprDCG_Sheet1.Cells(10, 2).Value = Val(sprDOA_Sheet1.Cells(14, 5).Value)
		sprDCG_Sheet1.Cells(11, 2).Value = Val(sprDOA_Sheet1.Cells(14, 6).Value)
		sprDCG_Sheet1.Cells(12, 2).Value = Val(sprDOA_Sheet1.Cells(14, 7).Value)

	End Sub

    Private Sub sprDCG_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDCG.Change
        ' Forwards the sprDCG total in row 13, column 2.
        sprSTCG_Sheet1.Cells(46, 4).Value = Val(sprDCG_Sheet1.Cells(13, 2).Value)

    End Sub
    Private Sub sprDEP_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDEP.Change
        ' Forwards the sprDEP total in row 13, column 2.
        sprSchBP_Sheet1.Cells(43, 5).Value = Val(sprDEP_Sheet1.Cells(13, 2).Value)

    End Sub
End Class
