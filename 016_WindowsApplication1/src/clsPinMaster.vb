' Loads five tab-separated master files from the application folder into shared DataTables, then
' resolves a PIN code into localities, post offices, a district and a state for the caller's
' controls. GetPinCodeDetails is the entry point. It calls FillMaster when the PIN table is empty,
' so the files are read on the first lookup and the tables are then reused by every later caller
' in the process. PIN rows hold only codes; the names come from matching those codes in the other
' four tables.
Imports System.IO
Imports System.Text
Imports System.Data.SqlClient
Public Class clsPinMaster
    ''' <summary>
    ''' These tables have no columns until FillMaster adds them.
    ''' </summary>
    Public Shared dtPINMaster As New DataTable
    Public Shared dtPOSTMaster As New DataTable
    Public Shared dtSTATEMaster As New DataTable
    Public Shared dtDistrictMaster As New DataTable
    Public Shared dtLocalityMaster As New DataTable

    ''' <summary>
    ''' Each file is read line by line until ReadLine returns Nothing, and each line is split on
    ''' tabs. PIN lines need at least five fields and the other files at least two; extra fields are
    ''' ignored. Text is decoded with the system's default code page.
    ''' </summary>
    Private Shared Sub FillMaster()


        Dim srPincode As System.IO.StreamReader
        Dim strPincode As String

        With dtPINMaster
            .Columns.Add("pin_cd", Type.GetType("System.String"))
            .Columns.Add("district_cd", Type.GetType("System.String"))
            .Columns.Add("state_cd", Type.GetType("System.String"))
            .Columns.Add("locality_cd", Type.GetType("System.String"))
            .Columns.Add("post_office_cd", Type.GetType("System.String"))
        End With

        srPincode = New StreamReader(Application.StartupPath & "\PincodeMaster.txt", Encoding.Default)
        strPincode = ""
        Dim arrFields As String()
        Dim dr As DataRow
        Do
            strPincode = srPincode.ReadLine
            If strPincode Is Nothing Then
                Exit Do
            End If
            ' Field order is pin, district code, state code, locality code and post office code.
            ' Every value is kept as a string, so codes keep any leading zeros.
            arrFields = strPincode.Split(vbTab)
            dr = dtPINMaster.NewRow
            dr("pin_cd") = arrFields(0)
            dr("district_cd") = arrFields(1)
            dr("state_cd") = arrFields(2)
            dr("locality_cd") = arrFields(3)
            dr("post_office_cd") = arrFields(4)
            dtPINMaster.Rows.Add(dr)
        Loop

        Dim srPostOffice As System.IO.StreamReader
        Dim strPostOffice As String

        With dtPOSTMaster
            .Columns.Add("post_office_cd", Type.GetType("System.String"))
            .Columns.Add("post_office_name", Type.GetType("System.String"))
        End With

        ' Each post office line has a code followed by a name.
        srPostOffice = New StreamReader(Application.StartupPath & "\PostOfficeMaster.txt", Encoding.Default)
        strPostOffice = ""
        Dim arrFields1 As String()
        Dim dr1 As DataRow
        Do
            strPostOffice = srPostOffice.ReadLine
            If strPostOffice Is Nothing Then
                Exit Do
            End If
            arrFields1 = strPostOffice.Split(vbTab)
            dr1 = dtPOSTMaster.NewRow
            dr1("post_office_cd") = arrFields1(0)
            dr1("post_office_name") = arrFields1(1)
            dtPOSTMaster.Rows.Add(dr1)
        Loop

        With dtSTATEMaster
            .Columns.Add("state_cd", Type.GetType("System.String"))
            .Columns.Add("state_desc", Type.GetType("System.String"))
        End With

        Dim srStateOffice As System.IO.StreamReader
        Dim strStateOffice As String

        ' Each state line has a code followed by a description.
        srStateOffice = New StreamReader(Application.StartupPath & "\StateMaster.txt", Encoding.Default)
        strStateOffice = ""
        Dim arrFields2 As String()
        Dim dr2 As DataRow
        Do
            strStateOffice = srStateOffice.ReadLine
            If strStateOffice Is Nothing Then
                Exit Do
            End If
            arrFields2 = strStateOffice.Split(vbTab)
            dr2 = dtSTATEMaster.NewRow
            dr2("state_cd") = arrFields2(0)
            dr2("state_desc") = arrFields2(1)
            dtSTATEMaster.Rows.Add(dr2)
        Loop

        With dtDistrictMaster
            .Columns.Add("district_cd", Type.GetType("System.String"))
            .Columns.Add("district_desc", Type.GetType("System.String"))
        End With

        Dim srDistrictOffice As System.IO.StreamReader
        Dim strDistrictOffice As String

        ' Each district line has a code followed by a description.
        srDistrictOffice = New StreamReader(Application.StartupPath & "\DistrictMaster.txt", Encoding.Default)
        strDistrictOffice = ""
        Dim arrFields3 As String()
        Dim dr3 As DataRow
        Do
            strDistrictOffice = srDistrictOffice.ReadLine
            If strDistrictOffice Is Nothing Then
                Exit Do
            End If
            arrFields3 = strDistrictOffice.Split(vbTab)
            dr3 = dtDistrictMaster.NewRow
            dr3("district_cd") = arrFields3(0)
            dr3("district_desc") = arrFields3(1)
            dtDistrictMaster.Rows.Add(dr3)
        Loop

        With dtLocalityMaster
            .Columns.Add("locality_cd", Type.GetType("System.String"))
            .Columns.Add("locality_name", Type.GetType("System.String"))
        End With

        Dim srLocality As System.IO.StreamReader
        Dim strLocality As String

        ' Each locality line has a code followed by a name.
        srLocality = New StreamReader(Application.StartupPath & "\LocalityMaster.txt", Encoding.Default)
        strLocality = ""
        Dim arrFields4 As String()
        Dim dr4 As DataRow
        Do
            strLocality = srLocality.ReadLine
            If strLocality Is Nothing Then
                Exit Do
            End If
            arrFields4 = strLocality.Split(vbTab)
            dr4 = dtLocalityMaster.NewRow
            dr4("locality_cd") = arrFields4(0)
            dr4("locality_name") = arrFields4(1)
            dtLocalityMaster.Rows.Add(dr4)
        Loop

    End Sub
    
    ''' <summary>
    ''' Appends to both combo boxes without clearing them, so repeated calls add to the items
    ''' already there. A PIN with no match leaves every control unchanged.
    ''' </summary>
    Public Shared Sub GetPinCodeDetails(ByVal strPin As String, ByRef cboLocality As System.Windows.Forms.ComboBox, ByRef cboPostOffice As System.Windows.Forms.ComboBox, ByRef txtDistrict As System.Windows.Forms.Control, ByRef cbostate As System.Windows.Forms.Control)
        If dtPINMaster.Rows.Count = 0 Then
            FillMaster()
        End If

        ' If the PIN file produced no rows, the lookup is skipped.
        If dtPINMaster.Rows.Count = 0 Then
            Exit Sub
        End If

        ' The PIN text is placed inside quotes in a DataTable filter expression and matched
        ' against the stored string codes.
        Dim arr() As DataRow = dtPINMaster.Select("pin_cd='" & strPin & "'")
        Dim strDistrict As String
        Dim strState As String

        If arr.Length > 0 Then
            For Each rw As DataRow In arr
                ' rw(3) and rw(4) pick the locality and post office codes by their column
                ' position. Each code is expected to be present in its name table, because (0)
                ' takes the first match.
                cboLocality.Items.Add(dtLocalityMaster.Select("locality_cd='" & rw(3).ToString() & "'")(0)("locality_name").ToString())
                cboPostOffice.Items.Add(dtPOSTMaster.Select("post_office_cd='" & rw(4).ToString() & "'")(0)("post_office_name").ToString())
            Next
            ' State and district come only from the first matching row. A PIN with three rows
            ' therefore adds three localities and three post offices but shows a single state and
            ' district.
            strState = arr(0)(2).ToString()
            strState = dtSTATEMaster.Select("state_cd='" & strState.ToString() & "'")(0)("state_desc").ToString()
            strDistrict = arr(0)(1).ToString()
            strDistrict = dtDistrictMaster.Select("district_cd='" & strDistrict.ToString() & "'")(0)("district_desc").ToString()
            cbostate.Text = strState
            txtDistrict.Text = strDistrict
        End If

    End Sub
End Class
