' Resolves a postal PIN code to localities, post offices, district and state using five master
' lists read from tab-separated text files in the startup folder. The lists live in shared
' DataTables, so FillMaster loads them once per process; each lookup method calls it on first use
' while the PIN table is still empty. GetPinCodeDetails puts the results into form controls and
' GetPinCodeDetailsInSheet puts them into a spreadsheet row, both showing names as "name|code".
' PinFileExist checks for the PIN file and, when it is missing, unpacks or downloads PinCode.rar
' into the startup folder.
Imports System.IO
Imports System.Net

Public Class clsPinMaster
    ''' <summary>
    ''' Shared by all callers. An empty row count here is how both lookups decide whether to load
    ''' the files.
    ''' </summary>
    Public Shared dtPINMaster As New DataTable
    Public Shared dtPOSTMaster As New DataTable
    Public Shared dtSTATEMaster As New DataTable
    Public Shared dtDistrictMaster As New DataTable
    Public Shared dtLocalityMaster As New DataTable
    Private Shared Sub FillMaster()

        With dtPINMaster
            ' Column order matters because the lookups read PIN rows by position: 1 is district, 2
            ' is state, 3 is locality and 4 is post office.
            .Columns.Add("pin_cd", Type.GetType("System.String"))
            .Columns.Add("district_cd", Type.GetType("System.String"))
            .Columns.Add("state_cd", Type.GetType("System.String"))
            .Columns.Add("locality_cd", Type.GetType("System.String"))
            .Columns.Add("post_office_cd", Type.GetType("System.String"))
        End With

        ' Each line must have at least five tab-separated fields, otherwise Fields(4) throws; any
        ' extra fields are ignored.
        Dim SRPinMaster As New StreamReader(Application.StartupPath & "\PincodeMaster.txt", System.Text.Encoding.Default)
        Dim line As String = ""
        Do
            line = SRPinMaster.ReadLine
            If line Is Nothing Then
                Exit Do
            Else
                Dim Fields() = line.Split(vbTab)
                Dim Row As DataRow = dtPINMaster.NewRow
                Row("pin_cd") = Fields(0)
                Row("district_cd") = Fields(1)
                Row("state_cd") = Fields(2)
                Row("locality_cd") = Fields(3)
                Row("post_office_cd") = Fields(4)

                dtPINMaster.Rows.Add(Row)
            End If
        Loop

        With dtPOSTMaster
            .Columns.Add("post_office_cd", Type.GetType("System.String"))
            .Columns.Add("post_office_name", Type.GetType("System.String"))
        End With

        ' The remaining four files follow the same pattern, with two fields per line: the code,
        ' then the name or description.
        Dim SRPost As New StreamReader(Application.StartupPath & "\PostOfficeMaster.txt", System.Text.Encoding.Default)
        Do
            line = SRPost.ReadLine
            If line Is Nothing Then
                Exit Do
            Else
                Dim Fields() = line.Split(vbTab)
                Dim Row As DataRow = dtPOSTMaster.NewRow
                Row("post_office_cd") = Fields(0)
                Row("post_office_name") = Fields(1)

                dtPOSTMaster.Rows.Add(Row)
            End If
        Loop

        With dtSTATEMaster
            .Columns.Add("state_cd", Type.GetType("System.String"))
            .Columns.Add("state_desc", Type.GetType("System.String"))
        End With
        Dim SRState As New StreamReader(Application.StartupPath & "\StateMaster.txt", System.Text.Encoding.Default)
        Do
            line = SRState.ReadLine
            If line Is Nothing Then
                Exit Do
            Else
                Dim Fields() = line.Split(vbTab)
                Dim Row As DataRow = dtSTATEMaster.NewRow
                Row("state_cd") = Fields(0)
                Row("state_desc") = Fields(1)

                dtSTATEMaster.Rows.Add(Row)
            End If
        Loop

        With dtDistrictMaster
            .Columns.Add("district_cd", Type.GetType("System.String"))
            .Columns.Add("district_desc", Type.GetType("System.String"))
        End With
        Dim SRDistrict As New StreamReader(Application.StartupPath & "\DistrictMaster.txt", System.Text.Encoding.Default)
        Do
            line = SRDistrict.ReadLine
            If line Is Nothing Then
                Exit Do
            Else
                Dim Fields() = line.Split(vbTab)
                Dim Row As DataRow = dtDistrictMaster.NewRow
                Row("district_cd") = Fields(0)
                Row("district_desc") = Fields(1)
                dtDistrictMaster.Rows.Add(Row)
            End If
        Loop

        With dtLocalityMaster
            .Columns.Add("locality_cd", Type.GetType("System.String"))
            .Columns.Add("locality_name", Type.GetType("System.String"))
        End With
        Dim SRLocality As New StreamReader(Application.StartupPath & "\LocalityMaster.txt", System.Text.Encoding.Default)
        Do
            line = SRLocality.ReadLine
            If line Is Nothing Then
                Exit Do
            Else
                Dim Fields() = line.Split(vbTab)
                Dim Row As DataRow = dtLocalityMaster.NewRow
                Row("locality_cd") = Fields(0)
                Row("locality_name") = Fields(1)
                dtLocalityMaster.Rows.Add(Row)
            End If
        Loop

    End Sub
    Public Shared Sub GetPinCodeDetails(ByVal strPin As String, ByRef txtAssAreaLocality As ComboBox, ByRef txtAssRoadStreet As ComboBox, ByRef txtAssTown As Control, ByRef cboAssState As Control)
        If dtPINMaster.Rows.Count = 0 Then
            FillMaster()
        End If
        ' If the table is still empty after loading, the PIN file had no lines and nothing is
        ' filled.
        If dtPINMaster.Rows.Count = 0 Then Exit Sub
        ' One PIN can match several rows, one for each locality and post office pair.
        Dim drPin() As DataRow = dtPINMaster.Select("pin_cd='" & strPin & "'")
        If drPin.Length > 0 Then
            For Each dr In drPin
                ' Each code must exist in its master list, because indexing (0) on an empty match
                ' throws. Items are appended, so earlier entries in the combos remain; each item
                ' reads "name|code".
                txtAssAreaLocality.Items.Add(dtLocalityMaster.Select("locality_cd='" & dr(3).ToString & "'")(0)("locality_name").ToString & "|" & dr(3).ToString)
                txtAssRoadStreet.Items.Add(dtPOSTMaster.Select("post_office_cd='" & dr(4).ToString & "'")(0)("post_office_name").ToString & "|" & dr(4).ToString)

            Next
            ' State and district are taken from the first matching row only.
            Dim strState As String = drPin(0)(2).ToString

            Dim drState() As DataRow = dtSTATEMaster.Select("state_cd='" & strState.ToString & "'")
            strState = drState(0)("state_desc").ToString
            Dim strTown As String = drPin(0)(1).ToString

            Dim drTown() As DataRow = dtDistrictMaster.Select("district_cd='" & strTown.ToString & "'")
            ' The town text is "district name|district code", while the state gets the name alone.
            strTown = drTown(0)("district_desc").ToString & "|" & strTown.ToString

            cboAssState.Text = strState
            txtAssTown.Text = strTown
        End If
    End Sub
    ''' <summary>
    ''' Same lookup as GetPinCodeDetails, but it writes into row intRow. Locality and post office
    ''' choices become combo box cells in columns 14 and 15, the district goes in 16 and the state
    ''' in 17.
    ''' </summary>
    Public Shared Sub GetPinCodeDetailsInSheet(ByVal strPin As String, ByRef sprSheet As FarPoint.Win.Spread.SheetView, ByVal intRow As Int16)
        If dtPINMaster.Rows.Count = 0 Then
            FillMaster()
        End If
        If dtPINMaster.Rows.Count = 0 Then Exit Sub
        Dim ArrListInc As New ArrayList
        Dim ArrListExp As New ArrayList
        Dim drPin() As DataRow = dtPINMaster.Select("pin_cd='" & strPin & "'")
        If drPin.Length > 0 Then
            For Each dr In drPin
                ArrListInc.Add(dtLocalityMaster.Select("locality_cd='" & dr(3).ToString & "'")(0)("locality_name").ToString & "|" & dr(3).ToString)
                ArrListExp.Add(dtPOSTMaster.Select("post_office_cd='" & dr(4).ToString & "'")(0)("post_office_name").ToString & "|" & dr(4).ToString)

            Next
            ' Assigning new cell types replaces whatever lists these cells held, unlike the form
            ' variant, which appends.
            sprSheet.Cells(intRow, 14).CellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
            sprSheet.Cells(intRow, 15).CellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
            CType(sprSheet.Cells(intRow, 14).CellType, FarPoint.Win.Spread.CellType.ComboBoxCellType).Items = ArrListInc.ToArray(GetType(String))
            CType(sprSheet.Cells(intRow, 15).CellType, FarPoint.Win.Spread.CellType.ComboBoxCellType).Items = ArrListExp.ToArray(GetType(String))
            Dim strState As String = drPin(0)(2).ToString

            Dim drState() As DataRow = dtSTATEMaster.Select("state_cd='" & strState.ToString & "'")
            strState = drState(0)("state_desc").ToString
            Dim strTown As String = drPin(0)(1).ToString

            Dim drTown() As DataRow = dtDistrictMaster.Select("district_cd='" & strTown.ToString & "'")
            strTown = drTown(0)("district_desc").ToString & "|" & strTown.ToString

            sprSheet.Cells(intRow, 16).Text = strTown
            sprSheet.Cells(intRow, 17).Text = strState
        End If
    End Sub
    ''' <summary>
    ''' Returns True only when PincodeMaster.txt is already present. Otherwise, if the archive
    ''' exists and UnRar reports success, it deletes the archive after a two-second pause; if the
    ''' archive is absent, it downloads it. Both branches return False, so a caller sees True only
    ''' on a later call, once the text file is in place.
    ''' </summary>
    Public Shared Function PinFileExist() As Boolean
        If IO.File.Exists(Application.StartupPath & "\PincodeMaster.txt") Then
            Return True
        Else
            If IO.File.Exists(Application.StartupPath & "\PinCode.rar") Then
                If UnRar(Application.StartupPath, Application.StartupPath & "\PinCode.rar") Then
                    Threading.Thread.Sleep(2000)
                    IO.File.Delete(Application.StartupPath & "\PinCode.rar")
                End If
            Else
                Dim clnt As New WebClient
                clnt.DownloadFile("https://downloads.example/Temp/PinCode.rar", Application.StartupPath & "\PinCode.rar")
            End If
            Return False
        End If

    End Function
    Private Sub AddDB()

    End Sub

End Class
