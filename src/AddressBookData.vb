' Reads rows from the address-book database and turns each row into an Address or Person object.
' The constructor passes the connection string from application settings to the base class. Each
' query method then gives its SQL and a row-mapping lambda to the inherited QueryList, which
' returns the mapped list.
Partial Public Class AddressBookData
    Inherits DatabaseAccessBase

    Public Sub New()
        MyBase.New(My.Settings.AddressBookConnectionString)
    End Sub

    Public Function GetAddresses() As List(Of Address)

        ' Rows come back sorted by last name, then first name. The lambda reads columns by
        ' position, so reordering this select list changes which value each setter receives.
        Dim sql As String = "select c.firstName, c.lastName from Contacts c order by c.lastName, c.firstName"

        Return QueryList(Of Address)(sql, Function(rdr)
                                              Dim item As New Address
                                              item.SetStreet(rdr.GetString(0))
                                              item.SetCity(rdr.GetString(1))
                                              Return item
                                          End Function)
    End Function

    Public Function GetPersons() As List(Of Person)
        ' The mapper reads columns by position: Id is ordinal 0 and Name is ordinal 1.
        Dim sql As String = "select Id, Name  FROM States"

        Return QueryList(Of Person)(sql, Function(rdr)
                                             Dim item As New Person With {
                                                 .Name = rdr.GetString(1)
                                             }
                                             ' Column 0 is read through the Int16 helper with 99
                                             ' as its default argument.
                                             item.SetAge(DataReaderExtensions.ReadInt16OrDefault(rdr, 0, 99))
                                             Return item
                                         End Function)
    End Function


End Class
