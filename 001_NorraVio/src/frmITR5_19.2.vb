' Fills the drop-down list in the business-activity grid's first column with "sector | sub-sector
' | code" entries for the current assessee, or for every code if the assessee has none, plus a
' header line and a final "Not Applicable" entry.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class frmITR5_19
	Inherits System.Windows.Forms.Form

	Public Sub AddBusinessCode()
		Dim CBType As New FarPoint.Win.Spread.CellType.ComboBoxCellType
		Dim cnt As Short
		Dim rs As DataTable

		strsql = "SELECT Sector,SubSector,Code FROM BusinessNatureCode WHERE AssesseeNo = " & intAssesseeNo.ToString & " order by Sector"
		rs = Connect.GetTable(strsql)
		If rs.Rows.Count = 0 Then
			strsql = "SELECT Sector,SubSector,Code FROM BusinessNatureCode order by Sector"
			rs = Connect.GetTable(strsql)
		End If
        ' The array has Rows.Count + 2 slots, so 3 rows give slots 0–4: header, three rows,
        ' closing entry.
        Dim array3(rs.Rows.Count + 1) As String
		array3(0) = "    Sector     |    Sub Sector    |     Code  "
		For cnt = 0 To rs.Rows.Count - 1
            array3(cnt + 1) = rs.Rows(cnt)("Sector").ToString + " | " + rs.Rows(cnt)("SubSector").ToString + " | " + rs.Rows(cnt)("Code").ToString
		Next 
        ' The loop leaves cnt at Rows.Count, even with zero rows, so this fills the last slot.
        array3(cnt + 1) = "Not Applicable | Not Applicable | 00002"
        CBType.Items = array3
        CBType.ListOffset = 0
        CBType.ListWidth = 0
        CBType.MaxDrop = 10
        CBType.Editable = True
		sprBusinessActivity_Sheet1.Columns(0).CellType = CBType
	End Sub
End Class
