' Declares a cursor over query rows: the Move methods change position, EOF marks the end, and Item
' reads the current row's fields as strings by index or name. FieldCount, DataType and IndexOf
' describe the columns, and the write members export rows to a file or a single line.
Option Strict Off
Option Explicit On

Public Interface IRecordSetBase
    ''' <summary>
    ''' Index and name overloads coexist because the argument type picks which one is called.
    ''' </summary>
    ReadOnly Property Item(ByVal Index As Integer) As String
    ReadOnly Property Item(ByVal FieldName As String) As String
    ReadOnly Property EOF() As Boolean
    Function MoveNext() As Boolean
    Function MovePrevious() As Boolean

    Function MoveLast() As Boolean
    Function MoveFirst() As Boolean

    ReadOnly Property FieldCount() As Integer
    ReadOnly Property DataType(ByVal Index As Integer) As FitsDataType
    ReadOnly Property IndexOf(ByVal psFieldName As String) As Integer
    ReadOnly Property IsNull() As Boolean

    Function WriteToFile(ByVal psFileName As String, _
    Optional ByVal psTableName As String = "", _
    Optional ByVal pbAppend As Boolean = False, _
    Optional ByVal pbQuot As Boolean = True, _
    Optional ByVal psSeparator As String = ",") As Boolean

    ''' <summary>
    ''' Same as the previous WriteToFile but takes the text encoding explicitly.
    ''' </summary>
    Function WriteToFile(ByVal psFileName As String, _
    ByVal pEncoding As System.Text.Encoding, _
    Optional ByVal psTableName As String = "", _
    Optional ByVal pbAppend As Boolean = False, _
    Optional ByVal pbQuot As Boolean = True, _
    Optional ByVal psSeparator As String = ",") As Boolean

    Function WriteToLine(Optional ByVal pbQuot As Boolean = True, Optional ByVal psSeparator As String = ",") As String
    Function WriteToCSV(ByVal psFileName As String, Optional ByVal psTableName As String = "", Optional ByVal pbAppend As Boolean = False) As Boolean
End Interface
