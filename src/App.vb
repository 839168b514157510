''' <summary>
''' The program file's date and name, as VB6's App object gave them.
''' </summary>
Public Module App
    Public ReadOnly Property UpdateDate As String
        Get
            Return Format(IO.File.GetLastWriteTime(Reflection.Assembly.GetExecutingAssembly.Location), gCalendar & " HH:mm:ss")
        End Get
    End Property

    Public ReadOnly Property EXEName As String
        Get
            Return IO.Path.GetFileNameWithoutExtension(Reflection.Assembly.GetExecutingAssembly.Location)
        End Get
    End Property
End Module
