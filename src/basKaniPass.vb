Imports System.Globalization

''' <summary>
''' The trial gate's state: set by frmMain_Load before frmKaniPass opens, read after it closes.
''' intUserComplet: -1 ends the program, 0 is the trial, 1 a passed passphrase.
''' </summary>
Module basKaniPass
    Public intFreeDay As Integer
    Public strProductID1 As String = ""
    Public strProductID2 As String = ""
    Public intPassHoushiki As Integer
    Public strMemberHP As String = ""
    Public intUserComplet As Integer = -1
    Public intDebugMode As Integer = 0
    Public strStartUpCommand As String = ""

    ''' <summary>
    ''' intFreeDay less the days since the first start, which is written into the INI the first time.
    ''' A first day that cannot be read, or lies in the future, leaves no days.
    ''' </summary>
    Public Function Get_TrialDaysLeft() As Integer
        Dim strBuf As New System.Text.StringBuilder(256)
        Dim dtFirst As Date

        GetPrivateProfileString("KaniPass", "FirstDay", "", strBuf, 256, Get_INIPath())
        If strBuf.Length = 0 Then
            WritePrivateProfileString("KaniPass", "FirstDay", Date.Today.ToString("yyyy/MM/dd", CultureInfo.InvariantCulture), Get_INIPath())
            Return intFreeDay
        End If
        If Not Date.TryParseExact(strBuf.ToString, "yyyy/MM/dd", CultureInfo.InvariantCulture, DateTimeStyles.None, dtFirst) OrElse dtFirst > Date.Today Then
            Return 0
        End If
        Return intFreeDay - (Date.Today - dtFirst).Days
    End Function
End Module
