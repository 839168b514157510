''' <summary>
''' Declares running SQL text, returning an IRecordSetBase and the affected-row count through ByRef
''' piRecAffected.
''' </summary>
Public Interface IConnection
    Function Execute(Optional ByVal psSQL As String = "", Optional ByRef piRecAffected As Integer = 0) As IRecordSetBase
End Interface
