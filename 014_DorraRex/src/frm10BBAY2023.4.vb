' Looks up master rows for locality, district, post office and state codes in a SQLite file named
' address.db under the application's Report folder, returning each result as a DataTable. All four
' functions follow the same path: join the incoming code list into one comma string, split it back
' into codes, build one numbered parameter per code, and run a single IN query against the
' matching master table. Each opens its own connection and disposes it before returning, so no
' connection state is shared between them. A failed lookup yields an empty table rather than an
' exception.
Imports System.Data.SQLite

Imports System.Data.SqlClient
Imports FarPoint.Win
Imports FarPoint.Win.Spread

Partial Public Class frm10BBAY2023
    Inherits System.Windows.Forms.Form

    Private Function loadlocality(lstLocality As List(Of String)) As DataTable
        Dim dtLocality As New DataTable
        Dim strLocality As String
        Dim lstlocality_cd As String = ""
        For Each row In lstLocality
            ' Joining this way means an empty first item is skipped without a comma, while an
            ' empty later item leaves an empty slot, such as "12,,7".
            If String.IsNullOrEmpty(lstlocality_cd) Then
                lstlocality_cd = row
            Else
                lstlocality_cd += "," + row
            End If
        Next

        ' If the list is empty or joins to nothing, the database is never opened and an empty
        ' table with no columns is returned.
        If Not String.IsNullOrEmpty(lstlocality_cd) Then
            strLocality = Application.StartupPath & "\Report\address.db"
            Dim connStr As String = "Data Source=" + strLocality + ";Version=3;"
            ' Because the codes are split on commas, a single item such as "3,4" turns into two
            ' separate codes.
            Dim codes() As String = lstlocality_cd.Split(","c)
            Dim paramNames As New List(Of String)
            ' Parameter names are numbered from zero in the same order as codes, so paramNames(i)
            ' always pairs with codes(i) when the values are bound below.
            For i As Integer = 0 To codes.Length - 1
                paramNames.Add("@cd" & i)
            Next
            Dim locality_query1 As String = "select * from locality_mstr where locality_cd In (" + String.Join(",", paramNames) + ")"

            Try
                Using conn_add As New SQLiteConnection(connStr)
                    Using cmd_locality As New SQLiteCommand(locality_query1, conn_add)
                        For i As Integer = 0 To codes.Length - 1
                            Dim code As Long
                            ' A code that parses as a Long is bound as a number, so " 12 " matches
                            ' an integer column value of 12. Anything else, such as "5a", is bound
                            ' as its trimmed text.
                            If Long.TryParse(codes(i).Trim(), code) Then cmd_locality.Parameters.AddWithValue(paramNames(i), code) Else cmd_locality.Parameters.AddWithValue(paramNames(i), codes(i).Trim())
                        Next
                        ' The connection is opened only after every parameter has been added, just
                        ' before the adapter runs the query.
                        conn_add.Open()
                        Using dad_locality As New SQLiteDataAdapter(cmd_locality)
                            dad_locality.Fill(dtLocality)
                            ' Returning from inside the Using blocks still disposes the adapter,
                            ' the command and the connection, in that order.
                            Return dtLocality
                        End Using
                    End Using
                End Using
            Catch ex As Exception

            End Try
        End If
        ' This is reached when there are no codes or when any step above throws. In that case the
        ' caller gets the table in whatever state it was left.
        Return dtLocality
    End Function
    ''' <summary>
    ''' Same lookup as loadlocality, but against district_mstr matched on district_cd. It returns an
    ''' empty table when there are no codes or the query fails.
    ''' </summary>
    Private Function loaddistrict(lstDistrict As List(Of String)) As DataTable
        Dim dtDistrict As New DataTable
        Dim strDistrict As String
        Dim lstDistrict_cd As String = ""
        For Each row In lstDistrict
            If String.IsNullOrEmpty(lstDistrict_cd) Then
                lstDistrict_cd = row
            Else
                lstDistrict_cd += "," + row
            End If
        Next

        If Not String.IsNullOrEmpty(lstDistrict_cd) Then
            strDistrict = Application.StartupPath & "\Report\address.db"
            Dim connStr As String = "Data Source=" + strDistrict + ";Version=3;"
            Dim codes() As String = lstDistrict_cd.Split(","c)
            Dim paramNames As New List(Of String)
            For i As Integer = 0 To codes.Length - 1
                paramNames.Add("@cd" & i)
            Next
            Dim district_query1 As String = "select * from district_mstr where district_cd In (" + String.Join(",", paramNames) + ")"

            Try
                Using conn_add As New SQLiteConnection(connStr)
                    Using cmd_district As New SQLiteCommand(district_query1, conn_add)
                        For i As Integer = 0 To codes.Length - 1
                            Dim code As Long
                            ' The numeric-or-text binding rule here matches the other three
                            ' lookups.
                            If Long.TryParse(codes(i).Trim(), code) Then cmd_district.Parameters.AddWithValue(paramNames(i), code) Else cmd_district.Parameters.AddWithValue(paramNames(i), codes(i).Trim())
                        Next
                        conn_add.Open()
                        Using dad_district As New SQLiteDataAdapter(cmd_district)
                            dad_district.Fill(dtDistrict)
                            Return dtDistrict
                        End Using
                    End Using
                End Using
            Catch ex As Exception

            End Try
        End If
        Return dtDistrict
    End Function
    ''' <summary>
    ''' Same lookup pattern, against post_office_mstr matched on post_office_cd. The command and
    ''' adapter reuse the locality variable names, but the query they run is the post office one.
    ''' </summary>
    Private Function loadpostoffice(lstpostoffice As List(Of String)) As DataTable
        Dim dtpost_office As New DataTable
        Dim strpostoffice As String
        Dim lstpostoffice_cd As String = ""
        For Each row In lstpostoffice
            If String.IsNullOrEmpty(lstpostoffice_cd) Then
                lstpostoffice_cd = row
            Else
                lstpostoffice_cd += "," + row
            End If
        Next
        If Not String.IsNullOrEmpty(lstpostoffice_cd) Then
            strpostoffice = Application.StartupPath & "\Report\address.db"
            Dim connStr As String = "Data Source=" + strpostoffice + ";Version=3;"
            Dim codes() As String = lstpostoffice_cd.Split(","c)
            Dim paramNames As New List(Of String)
            For i As Integer = 0 To codes.Length - 1
                paramNames.Add("@cd" & i)
            Next
            ' The IN list has exactly one placeholder per split code, so the placeholder count
            ' grows with the length of the input list.
            Dim postoffice_query1 As String = "select * from post_office_mstr where post_office_cd In (" + String.Join(",", paramNames) + ")"
            Try
                Using conn_add As New SQLiteConnection(connStr)
                    Using cmd_locality As New SQLiteCommand(postoffice_query1, conn_add)
                        For i As Integer = 0 To codes.Length - 1
                            Dim code As Long
                            If Long.TryParse(codes(i).Trim(), code) Then cmd_locality.Parameters.AddWithValue(paramNames(i), code) Else cmd_locality.Parameters.AddWithValue(paramNames(i), codes(i).Trim())
                        Next
                        conn_add.Open()
                        Using dad_locality As New SQLiteDataAdapter(cmd_locality)
                            dad_locality.Fill(dtpost_office)
                            Return dtpost_office
                        End Using
                    End Using
                End Using

            Catch ex As Exception

            End Try
        End If
        Return dtpost_office
    End Function
    ''' <summary>
    ''' Same lookup pattern, against state_mstr matched on state_cd. The result columns are whatever
    ''' that table holds, since the query selects every column.
    ''' </summary>
    Private Function loadState(lstState As List(Of String)) As DataTable
        Dim dtstateCode As New DataTable
        Dim strstate As String
        Dim lststate_cd As String = ""
        For Each row In lstState
            If String.IsNullOrEmpty(lststate_cd) Then
                lststate_cd = row
            Else
                lststate_cd += "," + row
            End If
        Next
        If Not String.IsNullOrEmpty(lststate_cd) Then
            strstate = Application.StartupPath & "\Report\address.db"
            Dim connStr As String = "Data Source=" + strstate + ";Version=3;"
            Dim codes() As String = lststate_cd.Split(","c)
            Dim paramNames As New List(Of String)
            For i As Integer = 0 To codes.Length - 1
                paramNames.Add("@cd" & i)
            Next
            Dim state_query1 As String = "select * from state_mstr where state_cd In (" + String.Join(",", paramNames) + ")"
            Try
                Using conn_add As New SQLiteConnection(connStr)
                    Using cmd_state As New SQLiteCommand(state_query1, conn_add)
                        For i As Integer = 0 To codes.Length - 1
                            Dim code As Long
                            ' Numeric codes are bound as Long values and all other codes as
                            ' trimmed text.
                            If Long.TryParse(codes(i).Trim(), code) Then cmd_state.Parameters.AddWithValue(paramNames(i), code) Else cmd_state.Parameters.AddWithValue(paramNames(i), codes(i).Trim())
                        Next
                        conn_add.Open()
                        Using dad_state As New SQLiteDataAdapter(cmd_state)
                            dad_state.Fill(dtstateCode)
                            Return dtstateCode
                        End Using
                    End Using
                End Using
            Catch ex As Exception

            End Try
        End If


        ' This is reached when no state codes were supplied or the query raised an exception.
        Return dtstateCode
    End Function
End Class
