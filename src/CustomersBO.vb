Imports System.ComponentModel
Imports MicroFour.StrataFrame.Business

''' <summary>
''' The customers business object: one row for each customer of the Customers table.
''' </summary>
Public Class CustomersBO
    Inherits BusinessLayer

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal container As IContainer)
        MyBase.New(container)
    End Sub

    Protected Overrides ReadOnly Property TableName() As String
        Get
            Return "Customers"
        End Get
    End Property

    Protected Overrides ReadOnly Property PrimaryKeyField() As String
        Get
            Return "cust_pk"
        End Get
    End Property

    Public Property cust_pk() As Integer
        Get
            Return CInt(Me("cust_pk"))
        End Get
        Set(ByVal value As Integer)
            Me("cust_pk") = value
        End Set
    End Property

    Public Property cust_FirstName() As String
        Get
            Return Me("cust_FirstName").ToString()
        End Get
        Set(ByVal value As String)
            Me("cust_FirstName") = value
        End Set
    End Property

    Public Property cust_MiddleName() As String
        Get
            Return Me("cust_MiddleName").ToString()
        End Get
        Set(ByVal value As String)
            Me("cust_MiddleName") = value
        End Set
    End Property

    Public Property cust_LastName() As String
        Get
            Return Me("cust_LastName").ToString()
        End Get
        Set(ByVal value As String)
            Me("cust_LastName") = value
        End Set
    End Property

    ''' <summary>
    ''' Fills the customers whose last name begins with start; all of them when start is empty.
    ''' </summary>
    Public Sub FillByStartOfLast(ByVal start As String)
        FillDataTable("SELECT * FROM Customers WHERE cust_LastName LIKE @p0 || '%' ORDER BY cust_LastName, cust_FirstName, cust_pk", start)
    End Sub

    ''' <summary>
    ''' The full name of the customer with that key, or an empty string where there is none.
    ''' </summary>
    Public Function GetCustomerName(ByVal id As Integer) As String
        FillByPrimaryKey(id)
        If Count = 0 Then Return String.Empty
        Return String.Join(" ", New String() {cust_FirstName, cust_MiddleName, cust_LastName}.Where(Function(part) part <> String.Empty))
    End Function

End Class
