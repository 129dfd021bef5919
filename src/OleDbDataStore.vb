' Keeps one shared set of OleDb objects and two text fields, created when the module first loads.
Imports System.Data.OleDb

Module OleDbDataStore
    ''' <summary>
    ''' Public module fields: any code in the program reads and replaces the same instances.
    ''' </summary>
    Public Records As DataSet = New DataSet()
    Public Command As OleDbCommand = New OleDbCommand()
    Public Adapter As OleDbDataAdapter = New OleDbDataAdapter()
    Public Connection As OleDbConnection = New OleDbConnection("")
    Public QueryText As String
    Public ScratchText As String
End Module
