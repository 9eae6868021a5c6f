' Stand-in for one member of Visual Basic's run-time library, FileGet of a food record: under Mono
' the library reads the fixed-length name byte by byte as code page 1252, so this calls it and
' turns the name back into its stored bytes, read as the other data files are read.
Module FileGetStub
    Public Sub FileGet(FileNumber As Integer, ByRef Value As FoodProperty, RecordNumber As Long)
        Dim record As ValueType = Value
        Microsoft.VisualBasic.FileSystem.FileGet(FileNumber, record, RecordNumber)
        Value = CType(record, FoodProperty)
        Value.Name = System.Text.Encoding.Default.GetString(System.Text.Encoding.GetEncoding(1252).GetBytes(Value.Name))
    End Sub
End Module
