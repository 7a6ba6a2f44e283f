' Resolves a PIN code into locality, post office, state and district names for address controls.
' The data comes from five tab-separated text files in the application start-up folder. The Shared
' DataTables are loaded by FillMaster the first time GetPinCodeDetails finds dtPINMaster empty,
' then kept for the life of the process and shared by every caller. GetPinCodeDetails selects the
' rows for the PIN and turns their codes into names through the other four tables.
Imports System.Data
Imports System.Data.SqlClient
Imports System.IO

Public Class clsPinMaster
    ''' <summary>
    ''' Each row holds pin_cd with the district, state, locality and post-office codes for it;
    ''' GetPinCodeDetails expects one PIN to possibly span several rows.
    ''' </summary>
    Public Shared dtPINMaster As New DataTable()
    Public Shared dtPOSTMaster As New DataTable()
    Public Shared dtSTATEMaster As New DataTable()
    Public Shared dtDistrictMaster As New DataTable()
    Public Shared dtLocalityMaster As New DataTable()
    ''' <summary>
    ''' Adds the columns and loads the rows for all five tables in one pass. GetPinCodeDetails calls
    ''' it only while dtPINMaster has no rows.
    ''' </summary>
    Private Shared Sub FillMaster()
        With dtPINMaster
            .Columns.Add("pin_cd", Type.GetType("System.String"))
            .Columns.Add("district_cd", Type.GetType("System.String"))
            .Columns.Add("state_cd", Type.GetType("System.String"))
            .Columns.Add("locality_cd", Type.GetType("System.String"))
            .Columns.Add("post_office_cd", Type.GetType("System.String"))
        End With
        ' The file is read with Encoding.Default, the system's default code page. A missing file
        ' makes the StreamReader constructor throw.
        Dim sr As StreamReader = New StreamReader(Application.StartupPath & "\PincodeMaster.txt", System.Text.Encoding.Default)
        Dim line As String = ""
        Do
            line = sr.ReadLine()
            ' ReadLine returns Nothing at end of file, which ends the loop.
            If line Is Nothing Then
                Exit Do
            End If
            ' Each line must hold at least five tab-separated fields in the order pin, district,
            ' state, locality, post office. A line with fewer fields throws
            ' IndexOutOfRangeException when the missing index is read.
            Dim str As String() = line.Split(ControlChars.Tab)
            Dim dRow As DataRow = dtPINMaster.NewRow()
            dRow("pin_cd") = str(0)
            dRow("district_cd") = str(1)
            dRow("state_cd") = str(2)
            dRow("locality_cd") = str(3)
            dRow("post_office_cd") = str(4)
            dtPINMaster.Rows.Add(dRow)
        Loop
        With dtPOSTMaster
            .Columns.Add("post_office_cd", Type.GetType("System.String"))
            .Columns.Add("post_office_name", Type.GetType("System.String"))
        End With
        Dim srPM As StreamReader = New StreamReader(Application.StartupPath & "\PostOfficeMaster.txt", System.Text.Encoding.Default)
        Dim lintPM As String = ""
        Do
            lintPM = srPM.ReadLine()
            If lintPM Is Nothing Then
                Exit Do
            End If
            ' The post office, state, district and locality files each need at least two
            ' tab-separated fields per line, code first and then name.
            Dim str As String() = lintPM.Split(ControlChars.Tab)
            Dim dRow As DataRow = dtPOSTMaster.NewRow()
            dRow("post_office_cd") = str(0)
            dRow("post_office_name") = str(1)
            dtPOSTMaster.Rows.Add(dRow)
        Loop

        With dtSTATEMaster
            .Columns.Add("state_cd", Type.GetType("System.String"))
            .Columns.Add("state_desc", Type.GetType("System.String"))
        End With
        Dim srSTATE As StreamReader = New StreamReader(Application.StartupPath & "\StateMaster.txt", System.Text.Encoding.Default)
        Dim lintSTATE As String = ""
        Do
            lintSTATE = srSTATE.ReadLine()
            If lintSTATE Is Nothing Then
                Exit Do
            End If
            Dim str As String() = lintSTATE.Split(ControlChars.Tab)
            Dim dRow As DataRow = dtSTATEMaster.NewRow()
            dRow("state_cd") = str(0)
            dRow("state_desc") = str(1)
            dtSTATEMaster.Rows.Add(dRow)
        Loop
        With dtDistrictMaster
            .Columns.Add("district_cd", Type.GetType("System.String"))
            .Columns.Add("district_desc", Type.GetType("System.String"))
        End With
        Dim srDisctr As StreamReader = New StreamReader(Application.StartupPath & "\DistrictMaster.txt", System.Text.Encoding.Default)
        Dim lintDTST As String = ""
        Do
            lintDTST = srDisctr.ReadLine()
            If lintDTST Is Nothing Then
                Exit Do
            End If
            Dim str As String() = lintDTST.Split(ControlChars.Tab)
            Dim dRow As DataRow = dtDistrictMaster.NewRow()
            dRow("district_cd") = str(0)
            dRow("district_desc") = str(1)
            dtDistrictMaster.Rows.Add(dRow)
        Loop
        With dtLocalityMaster
            .Columns.Add("locality_cd", Type.GetType("System.String"))
            .Columns.Add("locality_name", Type.GetType("System.String"))
        End With
        Dim srLocal As StreamReader = New StreamReader(Application.StartupPath & "\LocalityMaster.txt", System.Text.Encoding.Default)
        Dim lintLocal As String = ""
        Do
            lintLocal = srLocal.ReadLine()
            If lintLocal Is Nothing Then
                Exit Do
            End If
            Dim str As String() = lintLocal.Split(ControlChars.Tab)
            Dim dRow As DataRow = dtLocalityMaster.NewRow()
            dRow("locality_cd") = str(0)
            dRow("locality_name") = str(1)
            dtLocalityMaster.Rows.Add(dRow)
        Loop
    End Sub
    ''' <summary>
    ''' Names are appended to both combo boxes without clearing them first. A PIN on two rows adds
    ''' two locality names and two post-office names, while state and district come from the first
    ''' row only. An unknown PIN leaves every control unchanged.
    ''' </summary>
    Public Shared Sub GetPinCodeDetails(ByVal strPin As String, ByRef cboLocality As ComboBox, ByRef cboPostOffice As ComboBox, ByRef txtDistrict As Control, ByRef cbostate As Control)
        If dtPINMaster.Rows.Count = 0 Then
            FillMaster()
        End If
        ' Checked again after loading, because the files may yield no rows; the method then
        ' returns without touching any control.
        If dtPINMaster.Rows.Count = 0 Then
            Exit Sub
        End If
        Dim rows As DataRow() = dtPINMaster.Select("pin_cd='" & strPin & "'")
        Dim str As String
        Dim strState As String
        If rows.Length > 0 Then
            For Each r As DataRow In rows
                ' Each Select(...)(0) assumes the code exists in its master table; a code with no
                ' match throws IndexOutOfRangeException. Index 3 is locality_cd and index 4 is
                ' post_office_cd, by column order.
                cboLocality.Items.Add(dtLocalityMaster.Select("locality_cd='" & r(3).ToString() & "'")(0)("locality_name").ToString())
                cboPostOffice.Items.Add(dtPOSTMaster.Select("post_office_cd='" & r(4).ToString() & "'")(0)("post_office_name").ToString())
            Next
            ' By column order, index 2 is state_cd and index 1 is district_cd, both taken from the
            ' first matching row.
            strState = rows(0)(2).ToString()
            strState = dtSTATEMaster.Select("state_cd='" & strState.ToString() & "'")(0)("state_desc").ToString()
            str = rows(0)(1).ToString()
            str = dtDistrictMaster.Select("district_cd='" & str.ToString() & "'")(0)("district_desc").ToString()
            cbostate.Text = strState
            txtDistrict.Text = str
        End If
    End Sub


End Class
