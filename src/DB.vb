''' <summary>
''' Each Get_ replaces its DataSet's one table with the rows of that call; the adapter that filled
''' the DOCM or deletion table writes its pending insert or change back.
''' </summary>
Public Class DB
    ''' <summary>
    ''' dsDaten holds either the document types or the deletion entries, one table at a time,
    ''' because every Fill clears the set's tables before filling.
    ''' </summary>
    Public dsDaten As New DataSet
    Public dsdaten1 As New DataSet
    Public dsdatendocm As New DataSet
    ''' <summary>
    ''' One connection is shared by every adapter, and Fill opens and closes it itself when it is
    ''' closed.
    ''' </summary>
    Private ReadOnly connection As NpgsqlConnection = New DB_Connection().Connection
    ''' <summary>
    ''' This is set by Get_Dokumentstatus_docm and stays Nothing until then, so Update_Daten must
    ''' come after that call.
    ''' </summary>
    Private docmAdapter As NpgsqlDataAdapter
    Private loeschAdapter As NpgsqlDataAdapter

    Public Sub Get_Dokumenttypen()
        Fill(dsDaten, "Dokumenttypen", "SELECT dokumenttypnr, bezeichnung FROM dokumenttyp ORDER BY dokumenttypnr")
    End Sub

    Public Sub Get_Dokumenttypen_mit_docm()
        Fill(dsDaten, "Dokumenttypen", "SELECT t.dokumenttypnr, t.bezeichnung FROM dokumenttyp t WHERE EXISTS " &
             "(SELECT 1 FROM dokumentstatus s JOIN docm_parameter p ON p.dokumentstatusnr = s.dokumentstatusnr " &
             "WHERE s.dokumenttypnr = t.dokumenttypnr AND p.aktiv) ORDER BY t.dokumenttypnr")
    End Sub

    Public Sub Get_Dokumentstatus(dokumenttypnr As Integer)
        Fill(dsdaten1, "Dokumentstatus", "SELECT dokumentstatusnr, bezeichnung FROM dokumentstatus WHERE dokumenttypnr = @nr ORDER BY dokumentstatusnr", dokumenttypnr)
    End Sub

    Public Sub Get_Dokumentstatus_docm(dokumentstatusnr As Integer)
        docmAdapter = Fill(dsdatendocm, "docm_parameter", "SELECT * FROM docm_parameter WHERE dokumentstatusnr = @nr AND aktiv ORDER BY id", dokumentstatusnr)
    End Sub

    Public Sub Update_Daten()
        ' Tables(0) is the docm_parameter table, the only one in dsdatendocm, and the adapter
        ' sends an INSERT for each added row and an UPDATE for each changed one.
        docmAdapter.Update(dsdatendocm.Tables(0))
    End Sub

    Public Sub Get_Loeschscript(dokumenttypnr As Integer)
        loeschAdapter = Fill(dsDaten, "docm_loeschscript", "SELECT * FROM docm_loeschscript WHERE dokumenttypnr = @nr AND aktiv ORDER BY id", dokumenttypnr)
    End Sub

    Public Sub Update_Loeschscript()
        ' Tables(0) is the deletion table only if no Get_Dokumenttypen call has refilled dsDaten
        ' since Get_Loeschscript; otherwise it is the document types table.
        loeschAdapter.Update(dsDaten.Tables(0))
    End Sub

    Private Function Fill(ds As DataSet, table As String, sql As String, Optional nr As Integer = 0) As NpgsqlDataAdapter
        Dim adapter As New NpgsqlDataAdapter(sql, connection)
        ' Every SELECT gets @nr, and the two Get_Dokumenttypen variants pass the default 0, which
        ' their SQL does not reference.
        adapter.SelectCommand.Parameters.AddWithValue("nr", nr)
        ' The builder gives the adapter its INSERT and UPDATE, derived from the SELECT.
        Dim builder As New NpgsqlCommandBuilder(adapter)
        ' Clearing first leaves each set with exactly the one table filled below, which the Update
        ' methods read by index 0.
        ds.Tables.Clear()
        adapter.Fill(ds, table)
        Return adapter
    End Function
End Class
