''' <summary>
''' The rows of a query, read whole, with a current row to move through.
''' </summary>
Public Class FitsRS
    Implements IRecordSetBase

    ''' <summary>
    ''' Index i of mNames, mTypes and each row array all refer to the same field, in the reader's
    ''' order.
    ''' </summary>
    Private mNames As New List(Of String)
    Private mTypes As New List(Of Type)
    Private mRows As New List(Of Object())
    ''' <summary>
    ''' Index into mRows, from -1 (before the first row, after MovePrevious) up to mRows.Count
    ''' (EOF).
    ''' </summary>
    Private mPos As Integer = 0

    ''' <summary>
    ''' Reads the reader to its end; the caller still owns it and closes it, as RunSQL does.
    ''' </summary>
    Public Sub New(ByVal poReader As System.Data.IDataReader)
        For i As Integer = 0 To poReader.FieldCount - 1
            mNames.Add(poReader.GetName(i))
            mTypes.Add(poReader.GetFieldType(i))
        Next
        Do While poReader.Read()
            ' Sized to FieldCount; GetValues fills it, and a null field is stored as DBNull.
            Dim lvRow(poReader.FieldCount - 1) As Object
            poReader.GetValues(lvRow)
            mRows.Add(lvRow)
        Loop
    End Sub

    ' A null field reads as "".
    Default Public ReadOnly Property Item(ByVal Index As Integer) As String Implements IRecordSetBase.Item
        Get
            ' There is no position check, so callers test EOF first, as FGLoad's loop does.
            Return mRows(mPos)(Index).ToString()
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal FieldName As String) As String Implements IRecordSetBase.Item
        Get
            ' An unknown name gives -1 from IndexOf, and the lookup at -1 then raises.
            Return Item(IndexOf(FieldName))
        End Get
    End Property

    Public ReadOnly Property EOF As Boolean Implements IRecordSetBase.EOF
        Get
            Return mPos >= mRows.Count
        End Get
    End Property

    ' Each move returns whether it stands on a record.
    Public Function MoveNext() As Boolean Implements IRecordSetBase.MoveNext
        ' Clamped at Count: with 3 rows, a move from 2 goes to 3 and returns False, and a further
        ' move stays at 3.
        mPos = Math.Min(mPos + 1, mRows.Count)
        Return Not EOF
    End Function

    Public Function MovePrevious() As Boolean Implements IRecordSetBase.MovePrevious
        ' Clamped at -1: a move from 0 returns False and leaves the position before the first row,
        ' where EOF is still False.
        mPos = Math.Max(mPos - 1, -1)
        Return mPos >= 0
    End Function

    Public Function MoveLast() As Boolean Implements IRecordSetBase.MoveLast
        ' With no rows, Count - 1 is -1, so this returns False.
        mPos = mRows.Count - 1
        Return mPos >= 0
    End Function

    Public Function MoveFirst() As Boolean Implements IRecordSetBase.MoveFirst
        ' With no rows, EOF is True at once, so this returns False.
        mPos = 0
        Return Not EOF
    End Function

    Public ReadOnly Property FieldCount As Integer Implements IRecordSetBase.FieldCount
        Get
            Return mNames.Count
        End Get
    End Property

    Public ReadOnly Property DataType(ByVal Index As Integer) As FitsDataType Implements IRecordSetBase.DataType
        Get
            ' Boolean, and types whose code is TypeCode.Object, such as byte arrays, fall through
            ' to Unknown.
            Select Case Type.GetTypeCode(mTypes(Index))
                Case TypeCode.String, TypeCode.Char
                    Return FitsDataType.Text
                Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32, TypeCode.UInt32, _
                        TypeCode.Int64, TypeCode.UInt64, TypeCode.Single, TypeCode.Double, TypeCode.Decimal
                    Return FitsDataType.Numeric
                Case TypeCode.DateTime
                    Return FitsDataType.DateTime
                Case Else
                    Return FitsDataType.Unknown
            End Select
        End Get
    End Property

    ' -1 when no field has that name; names match in any case.
    Public ReadOnly Property IndexOf(ByVal psFieldName As String) As Integer Implements IRecordSetBase.IndexOf
        Get
            ' FindIndex returns the first match, so with duplicate field names the first one wins.
            Return mNames.FindIndex(Function(n) String.Equals(n, psFieldName, StringComparison.OrdinalIgnoreCase))
        End Get
    End Property

    ' True when the query gave no record.
    Public ReadOnly Property IsNull As Boolean Implements IRecordSetBase.IsNull
        Get
            ' This depends only on the row count, not on the current position.
            Return mRows.Count = 0
        End Get
    End Property

    Public Function WriteToFile(ByVal psFileName As String, _
            Optional ByVal psTableName As String = "", _
            Optional ByVal pbAppend As Boolean = False, _
            Optional ByVal pbQuot As Boolean = True, _
            Optional ByVal psSeparator As String = ",") As Boolean Implements IRecordSetBase.WriteToFile
        ' UTF8Encoding(False) writes no byte order mark.
        Return WriteToFile(psFileName, New System.Text.UTF8Encoding(False), psTableName, pbAppend, pbQuot, psSeparator)
    End Function

    ' A line a record, from the first to the last; a table name, when given, leads each line.
    Public Function WriteToFile(ByVal psFileName As String, _
            ByVal pEncoding As System.Text.Encoding, _
            Optional ByVal psTableName As String = "", _
            Optional ByVal pbAppend As Boolean = False, _
            Optional ByVal pbQuot As Boolean = True, _
            Optional ByVal psSeparator As String = ",") As Boolean Implements IRecordSetBase.WriteToFile
        On Error GoTo ErrHand
        Dim vResult As Boolean = False
        ' The caller's row is saved and restored at ExitProc, even after an error.
        Dim llPos As Integer = mPos
        ' If the file cannot be opened, loWriter stays Nothing, its Close is passed over under On
        ' Error Resume Next, and the result is False.
        Dim loWriter As New IO.StreamWriter(psFileName, pbAppend, pEncoding)

        ' Writing starts at the first row, whatever the current position is.
        mPos = 0
        Do While Not EOF
            ' Example: table "T" and fields a and b give the line "T","a","b".
            If psTableName <> "" Then loWriter.Write(Quote(psTableName, pbQuot) & psSeparator)
            loWriter.WriteLine(WriteToLine(pbQuot, psSeparator))
            mPos += 1
        Loop
        ' Set only when every row has been written.
        vResult = True
ExitProc:
        On Error Resume Next
        loWriter.Close()
        mPos = llPos
        WriteToFile = vResult
        Exit Function
ErrHand:
        ErrorProc("WriteToFile")
        Resume ExitProc
    End Function

    ' The current record's fields, each in double quotes when pbQuot is True.
    Public Function WriteToLine(Optional ByVal pbQuot As Boolean = True, Optional ByVal psSeparator As String = ",") As String Implements IRecordSetBase.WriteToLine
        ' With no fields, the array is empty and Join returns "".
        Dim lsFields(FieldCount - 1) As String
        For i As Integer = 0 To FieldCount - 1
            ' The value goes through Item, so a null field becomes an empty quoted pair "".
            lsFields(i) = Quote(Item(i), pbQuot)
        Next
        Return Join(lsFields, psSeparator)
    End Function

    Public Function WriteToCSV(ByVal psFileName As String, Optional ByVal psTableName As String = "", Optional ByVal pbAppend As Boolean = False) As Boolean Implements IRecordSetBase.WriteToCSV
        ' Uses the other overload's defaults: UTF-8 without a byte order mark, quoted fields and a
        ' comma separator.
        Return WriteToFile(psFileName, psTableName, pbAppend)
    End Function

    ' A quote inside a quoted value is doubled.
    Private Function Quote(ByVal psValue As String, ByVal pbQuot As Boolean) As String
        If Not pbQuot Then Return psValue
        ' Example: ab"c becomes "ab""c".
        Return """" & psValue.Replace("""", """""") & """"
    End Function
End Class
