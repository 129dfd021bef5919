Imports System.Data.Common

''' <summary>
''' Derived classes share one open connection, opened in the constructor and closed by Dispose.
''' </summary>
Public MustInherit Class DatabaseAccessBase
    Implements IDisposable

    'ADO provider factory: makes the connection and the commands
    Private Property db As DbProviderFactory

    Private Property splash As SplashFormFactory

    Private Property Connection As DbConnection

    ' To detect redundant calls
    Private _disposedValue As Boolean

    'constructor de la clase
    Public Sub New(ByVal cadena As String)
        db = Npgsql.NpgsqlFactory.Instance
        Connection = db.CreateConnection()
        Connection.ConnectionString = cadena
        Connection.Open()
    End Sub

    'ejecutar Query
    Public Function QueryList(Of T)(ByVal sentencia As String, ByVal map As Func(Of DbDataReader, T)) As List(Of T)
        'start with an empty list of T
        Dim dataReader As DbDataReader
        Dim list As New List(Of T)()
        'with the command object (ADO)
        Using cmd As DbCommand = db.CreateCommand
            cmd.Connection = Connection
            cmd.CommandText = sentencia 'setting just the text
            dataReader = cmd.ExecuteReader()
            ' Map runs once per row while the reader is on it; no rows gives an empty list, not
            ' Nothing.
            While dataReader.Read()
                'run the function to cast to T, add it to the list, also
                list.Add(map.Invoke(dataReader))
            End While
            dataReader.Close()
        End Using

        Return list

    End Function

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' Later calls skip the dispose, so calling Dispose twice is harmless.
        If Not Me._disposedValue Then
            If disposing Then
                Connection.Dispose()
            End If
        End If
        Me._disposedValue = True
    End Sub

#Region " IDisposable Support "

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

#End Region

End Class
