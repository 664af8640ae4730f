Option Strict Off
Option Explicit On

Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlServerCe


''' <summary>
''' Wraps the local SQL Server Compact database under APP_Path\DBS for the rest of the program:
''' running statements, counting rows, reading and writing key/value pairs in the options table, and
''' creating the database file. Every call opens its own connection from connStr. GetResultSQL_Local
''' hands back an open connection and reader through its ByRef arguments, and the calling function
''' must close both. SQL is built by string concatenation, so only values passed through Replace
''' with doubled quotes are escaped; table names and WHERE text go in unchanged.
''' </summary>
Module ModMDB_Func

    Friend connStr As String = "Data Source=" + ModMain.APP_Path + "\DBS\dbMain.sdf"
    ''' <summary>
    ''' Shared command object, reassigned on each call to SQLEXECUTE or GetResultSQL_Local.
    ''' </summary>
    Dim cmd As SqlCeCommand

    Public Function GetOptionValue(ByVal strKey As String, Optional ByVal defaultVal As String = "") As String
        Dim conn As SqlCeConnection = Nothing
        Dim sdr As SqlCeDataReader = Nothing
        Dim sSql As String

        Try

            GetOptionValue = defaultVal

            ' Doubling single quotes keeps a key such as it's valid inside the literal, where it
            ' becomes 'it''s'.
            sSql = "SELECT detail FROM options WHERE code = '" & Replace(strKey, "'", "''") & "'"
            GetResultSQL_Local(conn, sSql, sdr)

            ' A failed query leaves sdr as Nothing, so the default value is returned.
            If sdr Is Nothing = False Then
                If sdr.Read Then
                    GetOptionValue = sdr.Item(0).ToString()
                End If
                sdr.Close()
                conn.Close()
            End If

        Catch ex As Exception
            GetOptionValue = defaultVal
            Exit Function
        End Try
    End Function

    Public Function SetOptionValue(ByVal strKey As String, ByVal sValue As String) As Boolean
        Dim sSql As String

        Try
            SetOptionValue = True

            ' GetSQLCount returns a Long, and with Option Strict Off a count of 0 compares equal
            ' to False. An absent key is therefore inserted and an existing key is updated.
            If GetSQLCount("options", "code = '" & Replace(strKey, "'", "''") & "'") = False Then
                sSql = "INSERT INTO options (code, detail) VALUES ('" & Replace(strKey, "'", "''") & "', '" & Replace(sValue, "'", "''") & "')"
                SetOptionValue = SQLEXECUTE(sSql)
            Else
                sSql = "UPDATE options SET detail = '" & Replace(sValue, "'", "''") & "' WHERE code = '" & Replace(strKey, "'", "''") & "'"
                SetOptionValue = SQLEXECUTE(sSql)
            End If

        Catch ex As Exception
            SetOptionValue = False

            Exit Function
        End Try
    End Function

    Public Function SQLEXECUTE(ByVal ssql As String) As Boolean
        Dim conn As SqlCeConnection = Nothing
        Try
            SQLEXECUTE = True

            conn = New SqlCeConnection(connStr)

            cmd = conn.CreateCommand
            cmd.CommandType = CommandType.Text
            cmd.CommandText = ssql
            If conn.State = ConnectionState.Closed Then conn.Open()
            cmd.ExecuteNonQuery()
            cmd = Nothing

        Catch ex As System.Exception
            SQLEXECUTE = False

        Finally
            conn.Close()
        End Try
    End Function

    Public Function GetSQLCount(ByVal sTBL As String, Optional ByVal sWHERE As String = "") As Long
        Dim conn As SqlCeConnection = Nothing
        Dim sdr As SqlCeDataReader = Nothing
        Dim sSql As String

        Try
            sSql = "SELECT COUNT(*) FROM " & sTBL

            If sWHERE <> "" Then
                sSql = sSql & " WHERE " & sWHERE
            End If

            GetResultSQL_Local(conn, sSql, sdr)

            If sdr Is Nothing = False Then
                If sdr.Read Then
                    ' COUNT(*) always yields one row, so the Else branch only guards against an
                    ' empty reader.
                    GetSQLCount = CLng(sdr.Item(0))
                Else
                    GetSQLCount = 0
                End If
            End If

        Catch ex As System.Exception
            GetSQLCount = 0

        Finally
            If sdr Is Nothing = False Then sdr.Close()
            conn.Close()
        End Try
    End Function

    ''' <summary>
    ''' On failure the connection is closed and sdr stays Nothing, which callers test for before
    ''' reading.
    ''' </summary>
    Public Sub GetResultSQL_Local(ByRef conn As SqlCeConnection, ByVal ssql As String, ByRef sdr As SqlCeDataReader)
        Try
            conn = New SqlCeConnection(connStr)

            cmd = conn.CreateCommand
            cmd.CommandType = CommandType.Text
            cmd.CommandText = ssql
            If conn.State = ConnectionState.Closed Then conn.Open()
            sdr = cmd.ExecuteReader

        Catch ex As Exception
            If conn Is Nothing = False Then conn.Close()
            Exit Sub
        Finally
            cmd.Dispose()
        End Try
    End Sub

    Public Function CreateDB() As Boolean
        Dim engine As System.Data.SqlServerCe.SqlCeEngine
        Try
            CreateDB = True

            engine = New SqlServerCe.SqlCeEngine(connStr)

            ' CreateDatabase fails if the file already exists, so CreateDB returns False in that
            ' case.
            engine.CreateDatabase()

        Catch ex As System.Exception
            CreateDB = False
        Finally
            engine = Nothing
        End Try
    End Function

End Module
