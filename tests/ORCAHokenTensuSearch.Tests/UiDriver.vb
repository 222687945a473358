Imports Npgsql

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Drives the program's forms from a test: answers modal forms and opens the main window.</summary>
Module UiDriver

    ''' <summary>Once a visible form of type T is open (inside a modal loop), runs action on it once.</summary>
    Public Sub Answer(Of T As Form)(ByVal action As Action(Of T), Optional ByVal strTypeName As String = Nothing)
        Dim handler As EventHandler = Nothing
        handler = Sub(sender, e)
                      Dim frm As T = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(f) f.Visible AndAlso (strTypeName Is Nothing OrElse f.GetType.Name = strTypeName))
                      If frm IsNot Nothing Then
                          RemoveHandler Application.Idle, handler
                          action(frm)
                      End If
                  End Sub
        AddHandler Application.Idle, handler
    End Sub

    ''' <summary>Shows a new dialog of type T modally, with action run on it once it is open.</summary>
    Public Sub Show_Answered(Of T As {Form, New})(ByVal action As Action(Of T))
        Answer(action)
        Using frm As New T
            frm.ShowDialog()
        End Using
    End Sub

    ''' <summary>Starts the main window as the program does, through the trial gate's 試用 on a first start, on the stand-in database.</summary>
    Public Function Open_Main() As frmMain
        File.Delete(Get_INIPath())
        strORCAIPAddress = "127.0.0.1" : strORCAPort = "5432" : strORCADBName = "orca"
        strORCAUser = "orca" : strORCAPassword = "orca"
        Put_Sys_ORCA2()
        Answer(Of frmKaniPass)(Sub(gate) gate.cmdTrial.PerformClick())
        Dim frm As New frmMain
        frm.Show()
        NpgsqlConn.BeginTransaction()
        Return frm
    End Function

    ''' <summary>Runs SQL inside the open test transaction, which Close_Main rolls back.</summary>
    Public Sub Execute_Sql(ByVal strSQL As String)
        Using cmd As New NpgsqlCommand(strSQL, NpgsqlConn)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>Adds intCount claims for month intMonth: ptnum 00001.., totalten 1000+n, outpatient 社保.</summary>
    Public Sub Add_Claims(ByVal intMonth As Integer, ByVal intCount As Integer)
        Execute_Sql("INSERT INTO tbl_ptinf SELECT 900000+g, 'カナ' || g, '氏名' || g, '1', '19500101', '8600001', '熊本市', '1-' || g, '096' FROM generate_series(1," & intCount & ") g")
        Execute_Sql("INSERT INTO tbl_seikyu_main SELECT 900000+g, lpad(g::text, 5, '0'), " & intMonth & ", '2', 1, '06', '1', '', '', 1, 1000+g FROM generate_series(1," & intCount & ") g")
    End Sub

    Public Sub Close_Main(ByVal frm As frmMain)
        If NpgsqlDataRdr IsNot Nothing Then NpgsqlDataRdr.Close()
        NpgsqlConn.Close()
        frm.Close()
    End Sub

    ''' <summary>The grid's cell texts, one string per row, cells joined by "|".</summary>
    Public Function Grid_Rows(ByVal dgv As DataGridView) As String()
        Return dgv.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) Convert.ToString(c.FormattedValue)))).ToArray
    End Function
End Module
