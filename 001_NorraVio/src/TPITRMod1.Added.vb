Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports System.IO
Imports System.Security.Cryptography
Imports System.Xml

' Members of the shared module that the forms call and that stood nowhere in this part: the ones another part holds
' are taken from it (named above each), the rest are written from their callers.
Partial Module TPITRMod1

    ''' <summary>
    ''' Reads the SharedFolder option from the database, so it needs the connection made at load.
    ''' (Moved here from frmMain, which never called it: every ITR form calls it unqualified.)
    ''' </summary>
    Public Sub GetSharedFolderPath()
        strsql = "Select KeyValue from ITOptions WHERE KeyName='SharedFolder'"
        DBPath = Connect.Getsqlvalue(strsql, Nothing)
    End Sub

    ' Taken from 016_WindowsApplication1/src/BriteRexMain.vb.
    Public Function RoundNumberToNearest10(ByVal dblNumber As Double) As Double
        Dim dblVal1 As Double
        Dim intVal As Integer
        If dblNumber < 0 Then
            dblVal1 = -dblNumber
        Else
            dblVal1 = dblNumber
        End If
        intVal = dblVal1 - (Int(dblVal1 / 10) * 10)
        If intVal >= 5 And intVal <> 0 Then
            RoundNumberToNearest10 = (Int(dblVal1 / 10) + 1) * 10
        Else
            RoundNumberToNearest10 = (Int(dblVal1 / 10) * 10)
        End If
        If dblNumber < 0 Then
            RoundNumberToNearest10 = -RoundNumberToNearest10
        End If
    End Function

    ' Taken from 016_WindowsApplication1/src/BriteRexMain.vb.
    Public Function DeleteColums(ByVal crActiveControl As Control)
        Dim crCellRange As CellRange

        Dim spread As FpSpread
        spread = CType(crActiveControl, FpSpread)
        sprSpreadSheet = spread.GetRootWorkbook.GetActiveWorkbook.GetSheetView

        If sprSpreadSheet.IsBlockSelected Then
            crCellRange = sprSpreadSheet.GetSelection(0)
        Else
            crCellRange = New CellRange(sprSpreadSheet.ActiveRowIndex, sprSpreadSheet.ActiveColumnIndex, 1, 1)
        End If

        If crCellRange.ColumnCount > 0 Then
            If MsgBox("Remove selected columns ?", vbQuestion + vbYesNo + vbDefaultButton2) = MsgBoxResult.Yes Then
                sprSpreadSheet.RemoveColumns(sprSpreadSheet.ActiveColumnIndex, crCellRange.ColumnCount)
            End If
        End If
        sprSpreadSheet.ClearSelection()
    End Function

    ' Taken from 016_WindowsApplication1/src/Connect.vb.
    Public Sub MaximiseSpread(ByVal sprActiveCintrol As Control)
        sprActiveCintrol.Height = CInt(Val(sprActiveCintrol.Height) * 3)
        sprActiveCintrol.BringToFront()
    End Sub

    ' Taken from 016_WindowsApplication1/src/Connect.vb.
    Public Sub MinimisedSprad(ByVal sprActiveCintrol As Control)
        sprActiveCintrol.Height = CInt(Val(sprActiveCintrol.Height) / 3)
    End Sub

    ''' <summary>
    ''' Fills DicExemptItemList: other-income source names of the computation that are exempt, with the
    ''' ITR exempt-income code they go under ("" for "Any Other" with the source as description).
    ''' The names are the ones the computation uses for exempt other income.
    ''' </summary>
    Public Sub AddExemptIteminList()
        DicExemptItemList.Clear()
        DicExemptItemList.Add("Sum received under a Life Insurance Policy", "10(10D)")
        DicExemptItemList.Add("PPF Interest", "10(11)")
        DicExemptItemList.Add("Income Received by Foreign Company in Indian Currency for Import of Crude Oil", "10(11)")
        DicExemptItemList.Add("Allowances (other than daily) received by MLA", "10(17)")
        DicExemptItemList.Add("Income from transfer of units of the Unit Scheme, 1964", "")
        DicExemptItemList.Add("Income from units of UTI / Mutual Fund / Specified Co.", "")
        DicExemptItemList.Add("Dividend", "")
    End Sub

    ''' <summary>
    ''' Completes the return file written with Digest "-": the SHA-256 of the file as written, in
    ''' Base64, takes the place of the "-" in its Digest element.
    ''' </summary>
    Public Sub ConvertXmlToString(ByVal strFilePath As String, ByVal intITR As Integer)
        Dim xmlDoc As New XmlDocument
        xmlDoc.PreserveWhitespace = True
        xmlDoc.Load(strFilePath)
        Dim strDigest As String
        Using sha As SHA256 = SHA256.Create()
            strDigest = Convert.ToBase64String(sha.ComputeHash(File.ReadAllBytes(strFilePath)))
        End Using
        For Each xNode As XmlNode In xmlDoc.GetElementsByTagName("*")
            If xNode.LocalName = "Digest" AndAlso xNode.InnerText = "-" Then xNode.InnerText = strDigest
        Next
        xmlDoc.Save(strFilePath)
    End Sub

    ''' <summary>
    ''' Widens a land-details grid after a column was added: the new column takes the width of the
    ''' one before it.
    ''' </summary>
    Public Sub SprLandWidth(ByVal sprSheet As SheetView)
        If sprSheet.ColumnCount > 1 Then
            sprSheet.Columns(sprSheet.ColumnCount - 1).Width = sprSheet.Columns(sprSheet.ColumnCount - 2).Width
        End If
    End Sub

    ''' <summary>
    ''' The verification capacity as cboCapacity lists it: 1 Self, 2 Representative.
    ''' </summary>
    Public Function authCapatyWithDesc(ByVal intCapacity As Integer) As String
        Select Case intCapacity
            Case 1 : Return "S-Self"
            Case 2 : Return "R-Representative"
            Case Else : Return ""
        End Select
    End Function

    ' User types of the deductions, in the order of the return's codes (1, 2, ...), as the
    ' deduction grids and the 80D combos list them.
    Private ReadOnly arr80D As String() = {"Self and Family", "Self(Senior citizen) and Family", "Parents", "Parents(Senior citizen)", "Self and Family including Parents", "Self and Family including Senior Citizen Parents", "Self (Senior Citizen) and Family including Senior Citizen Parents"}
    Private ReadOnly arr80DMedical As String() = {"Self and Family (including senior and very senior citizen)", "Parents (including senior and very senior citizen)", "Self and Family including parents (including senior and very senior citizen)"}
    Private ReadOnly arr80DPreventive As String() = {"Self and family", "Parent", "Self and family and Parents"}
    Private ReadOnly arr80DD As String() = {"Dependent person with Disability", "Dependent person with Severe Disability"}
    Private ReadOnly arr80DDB As String() = {"Self or Dependent", "Self or Dependent - Senior Citizen"}
    Private ReadOnly arr80U As String() = {"Self with disability", "Self with severe disability"}

    Private Function UserTypeText(ByVal arr As String(), ByVal strCode As String) As String
        Dim intCode As Integer = CInt(Val(strCode))
        If intCode >= 1 And intCode <= arr.Length Then Return arr(intCode - 1)
        Return ""
    End Function

    Private Function UserTypeInt(ByVal arr As String(), ByVal strText As String) As String
        For intI As Integer = 0 To arr.Length - 1
            If String.Equals(arr(intI), Trim(strText), StringComparison.OrdinalIgnoreCase) Then Return (intI + 1).ToString
        Next
        Return ""
    End Function

    Public Function get80DUserTypeText(ByVal strCode As String) As String
        Return UserTypeText(arr80D, strCode)
    End Function
    Public Function get80DUserTypeInt(ByVal strText As String) As String
        Return UserTypeInt(arr80D, strText)
    End Function
    Public Function get80DMedicalExpenditureUserTypeText(ByVal strCode As String) As String
        Return UserTypeText(arr80DMedical, strCode)
    End Function
    Public Function get80DMedicalExpenditureUserTypeInt(ByVal strText As String) As String
        Return UserTypeInt(arr80DMedical, strText)
    End Function
    Public Function get80DPreventiveHealthCheckUpUserTypeText(ByVal strCode As String) As String
        Return UserTypeText(arr80DPreventive, strCode)
    End Function
    Public Function get80DPreventiveHealthCheckUpUserTypeInt(ByVal strText As String) As String
        Return UserTypeInt(arr80DPreventive, strText)
    End Function
    Public Function get80DDUserTypeText(ByVal strCode As String) As String
        Return UserTypeText(arr80DD, strCode)
    End Function
    Public Function get80DDUserTypeInt(ByVal strText As String) As String
        Return UserTypeInt(arr80DD, strText)
    End Function
    Public Function get80DDBUserTypeText(ByVal strCode As String) As String
        Return UserTypeText(arr80DDB, strCode)
    End Function
    Public Function get80DDBUserTypeInt(ByVal strText As String) As String
        Return UserTypeInt(arr80DDB, strText)
    End Function
    Public Function get80UUserTypeText(ByVal strCode As String) As String
        Return UserTypeText(arr80U, strCode)
    End Function
    Public Function get80UUserTypeInt(ByVal strText As String) As String
        Return UserTypeInt(arr80U, strText)
    End Function

    ''' <summary>
    ''' Gives the user-type cell (column 3) of a deduction row the combo of its section's user types;
    ''' a section without user types gets a plain text cell.
    ''' </summary>
    Public Sub Set80ComboCellTypeText(ByVal strSection As String, ByVal intRow As Integer, ByVal sprSheet As SheetView)
        Dim arrItems As String() = Nothing
        Select Case strSection
            Case "80D", "80DHealthInsurancePremium" : arrItems = arr80D
            Case "80DMedicalExpenditure" : arrItems = arr80DMedical
            Case "80DPreventiveHealthCheckUp" : arrItems = arr80DPreventive
            Case "80DD" : arrItems = arr80DD
            Case "80DDB" : arrItems = arr80DDB
            Case "80U" : arrItems = arr80U
        End Select
        If arrItems Is Nothing Then
            sprSheet.Cells(intRow, 3).CellType = New CellType.TextCellType()
        Else
            Dim cboType As New CellType.ComboBoxCellType()
            cboType.Items = arrItems
            sprSheet.Cells(intRow, 3).CellType = cboType
        End If
    End Sub
End Module
