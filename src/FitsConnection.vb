''' <summary>
''' The database connection of goFC, opened through the ADO.NET provider of its DBType.
''' </summary>
Public Class FitsConnection
    Implements IConnection

    ''' <summary>
    ''' Opened once in New and kept open; every command of this object runs on this one connection.
    ''' </summary>
    Private moConn As Data.Common.DbConnection

    Public Sub New(ByVal pDBType As DBType, ByVal psConnStr As String)
        Dim lsProvider As String
        ' Each DBType picks the invariant name of an ADO.NET provider; GetFactory raises if that
        ' provider is not registered, and Open raises on a bad connection string.
        Select Case pDBType
            Case DBType.MSSQL : lsProvider = "System.Data.SqlClient"
            Case DBType.Access : lsProvider = "System.Data.OleDb"
            Case DBType.Postgres : lsProvider = "Npgsql"
            Case DBType.SQLite : lsProvider = "Mono.Data.Sqlite"
            Case DBType.Oracle : lsProvider = "Oracle.ManagedDataAccess.Client"
            Case Else : Throw New ArgumentException("DBType: " & pDBType.ToString())
        End Select
        moConn = Data.Common.DbProviderFactories.GetFactory(lsProvider).CreateConnection()
        moConn.ConnectionString = psConnStr
        moConn.Open()
    End Sub

    ' Runs any statement; one with no rows gives an empty record set.
    Public Function Execute(Optional ByVal psSQL As String = "", Optional ByRef piRecAffected As Integer = 0) As IRecordSetBase Implements IConnection.Execute
        Return RunSQL(psSQL, piRecAffected, New Object() {})
    End Function

    ' New SQL names its values @p0, @p1 … in the order given.
    Public Function Execute(ByVal psSQL As String, ByVal pvValues() As Object) As FitsRS
        ' The literal 0 goes to the ByRef count, so the affected-row count is dropped here.
        Return RunSQL(psSQL, 0, pvValues)
    End Function

    Private Function RunSQL(ByVal psSQL As String, ByRef piRecAffected As Integer, ByVal pvValues() As Object) As FitsRS
        Using loCmd As Data.Common.DbCommand = moConn.CreateCommand()
            loCmd.CommandText = psSQL
            ' Example: values {d, "10:00", "11:00"} become @p0 = d, @p1 = "10:00" and @p2 =
            ' "11:00".
            For i As Integer = 0 To pvValues.Length - 1
                Dim loParam As Data.Common.DbParameter = loCmd.CreateParameter()
                loParam.ParameterName = "@p" & i
                loParam.Value = pvValues(i)
                loCmd.Parameters.Add(loParam)
            Next
            ' ExecuteReader serves updates as well as queries; a statement with no result set
            ' gives a FitsRS with no fields and no rows.
            Dim loReader As Data.Common.DbDataReader = loCmd.ExecuteReader()
            RunSQL = New FitsRS(loReader)
            loReader.Close()
            ' FitsRS has already copied every row before the close; RecordsAffected can still be
            ' read after Close and is -1 for a plain SELECT.
            piRecAffected = loReader.RecordsAffected
        End Using
    End Function
End Class
