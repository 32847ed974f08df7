Module modFunctiiAccess
    Public strConnection As String
    ' The six reader slots: taken or free, and the reader that holds each one.
    Public FormaDeschisa(0 To 5) As Boolean
    Public FormeBiblia(0 To 5) As frmBiblia

    Sub SetConnection(ByVal path As String)
        strConnection = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & System.IO.Path.Combine(path, "Biblia.mdb")
    End Sub

    ' The first value of "SELECT field FROM table WHERE criteria", or "" when there is no row or
    ' the value is empty.
    Function DLookUp(ByVal field As String, ByVal table As String, ByVal criteria As String) As Object
        Dim conn As New OleDb.OleDbConnection(strConnection)
        conn.Open()
        Dim cmd As New OleDb.OleDbCommand("SELECT " & field & " FROM " & table & " WHERE " & criteria, conn)
        DLookUp = cmd.ExecuteScalar()
        If IsNothing(DLookUp) OrElse IsDBNull(DLookUp) Then DLookUp = ""
        cmd.Dispose()
        conn.Close()
    End Function

    Sub ExecutSir(ByVal sir As String)
        Dim conn As New OleDb.OleDbConnection(strConnection)
        conn.Open()
        Dim cmd As New OleDb.OleDbCommand(sir, conn)
        cmd.ExecuteNonQuery()
        cmd.Dispose()
        conn.Close()
    End Sub
End Module
