Imports System.Runtime.CompilerServices

Public Module DataReaderExtensions

    ''' <summary>
    ''' The column's Int16, or defaultValue where the column is NULL.
    ''' </summary>
    <Extension()>
    Public Function ReadInt16OrDefault(ByVal reader As IDataRecord, ByVal ordinal As Integer, ByVal defaultValue As Short) As Short
        If reader.IsDBNull(ordinal) Then
            Return defaultValue
        End If
        Return reader.GetInt16(ordinal)
    End Function

End Module
