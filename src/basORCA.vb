Imports Npgsql

''' <summary>
''' The ORCA database: its connection settings in the program's INI ([ORCA]), the connection, and
''' the query that Set_Data reads from.
''' </summary>
Module basORCA
    Public strORCAIPAddress As String = ""
    Public strORCAPort As String = "5432"
    Public strORCADBName As String = "orca"
    Public strORCAUser As String = "orca"
    Public strORCAPassword As String = ""

    Public strNpgsqlConnection As String
    Public NpgsqlConn As NpgsqlConnection
    Public NpgsqlCmd As NpgsqlCommand
    Public NpgsqlDataRdr As NpgsqlDataReader
    Public NpgsqlConnOpen As Boolean

    Public Function Get_Sys_ORCA2() As Integer
        Dim strBuf As New System.Text.StringBuilder(256)
        Dim strPath As String = Get_INIPath()

        GetPrivateProfileString("ORCA", "Address", "", strBuf, 256, strPath)
        strORCAIPAddress = strBuf.ToString
        GetPrivateProfileString("ORCA", "Port", "5432", strBuf, 256, strPath)
        strORCAPort = strBuf.ToString
        GetPrivateProfileString("ORCA", "Database", "orca", strBuf, 256, strPath)
        strORCADBName = strBuf.ToString
        GetPrivateProfileString("ORCA", "User", "orca", strBuf, 256, strPath)
        strORCAUser = strBuf.ToString
        GetPrivateProfileString("ORCA", "Password", "", strBuf, 256, strPath)
        strORCAPassword = strBuf.ToString

        Return 0
    End Function

    Public Function Put_Sys_ORCA2() As Integer
        Dim strPath As String = Get_INIPath()

        WritePrivateProfileString("ORCA", "Address", strORCAIPAddress, strPath)
        WritePrivateProfileString("ORCA", "Port", strORCAPort, strPath)
        WritePrivateProfileString("ORCA", "Database", strORCADBName, strPath)
        WritePrivateProfileString("ORCA", "User", strORCAUser, strPath)
        WritePrivateProfileString("ORCA", "Password", strORCAPassword, strPath)

        Return 0
    End Function

    Public Function Create_Connection_Npgsql2() As String
        Dim builder As New NpgsqlConnectionStringBuilder
        builder.Host = strORCAIPAddress
        builder.Port = CInt(strORCAPort)
        builder.Database = strORCADBName
        builder.Username = strORCAUser
        builder.Password = strORCAPassword
        Return builder.ConnectionString
    End Function

    ''' <summary>
    ''' Runs the SELECT on NpgsqlConn and leaves its reader in NpgsqlDataRdr (intMode 1, the only
    ''' mode). A reader still open from a search that found no rows is closed first. Errors are
    ''' thrown to the caller.
    ''' </summary>
    Public Function Execute_QueryNpgSQL(ByVal strSQL As String, ByVal intMode As Integer) As Integer
        If NpgsqlDataRdr IsNot Nothing AndAlso Not NpgsqlDataRdr.IsClosed Then NpgsqlDataRdr.Close()
        NpgsqlDataRdr = Nothing
        NpgsqlCmd.Connection = NpgsqlConn
        NpgsqlCmd.CommandText = strSQL
        NpgsqlDataRdr = NpgsqlCmd.ExecuteReader()
        Return 0
    End Function

    ''' <summary>Keeps the first intKeep characters and replaces each of the rest with strMark.</summary>
    Public Function Convert_Tokumei(ByVal strText As String, ByVal intKeep As Integer, ByVal strMark As String) As String
        If strText.Length <= intKeep Then Return strText
        Return strText.Substring(0, intKeep) & String.Concat(Enumerable.Repeat(strMark, strText.Length - intKeep))
    End Function
End Module
