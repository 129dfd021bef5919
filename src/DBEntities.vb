''' <summary>
''' Plain data holders that the query mappers fill. No setter checks its value, so anything given,
''' including Nothing for strings, is stored as is.
''' </summary>
Public Class Person
    ''' <summary>
    ''' Stays 0 until SetAge is called.
    ''' </summary>
    Private _age As Integer

    Public Property Name As String

    Public Function GetAge() As Integer
        Return _age
    End Function

    Public Sub SetAge(value As Integer)
        _age = value
    End Sub
End Class

Public Class Address
    Private _street As String
    Private _city As String

    Public Function GetStreet() As String
        Return _street
    End Function

    Public Sub SetStreet(value As String)
        _street = value
    End Sub

    Public Function GetCity() As String
        Return _city
    End Function

    Public Sub SetCity(value As String)
        _city = value
    End Sub
End Class
