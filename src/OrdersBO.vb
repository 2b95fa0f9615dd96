Imports System.ComponentModel
Imports MicroFour.StrataFrame.Business

''' <summary>
''' The orders business object: one row for each order of the Orders table.
''' </summary>
Public Class OrdersBO
    Inherits BusinessLayer

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' The designer passes its component container here, and the base class gets it unchanged.
    ''' </summary>
    Public Sub New(ByVal container As IContainer)
        MyBase.New(container)
    End Sub

    Protected Overrides ReadOnly Property TableName() As String
        Get
            Return "Orders"
        End Get
    End Property

    Protected Overrides ReadOnly Property PrimaryKeyField() As String
        Get
            Return "or_pk"
        End Get
    End Property

    Public Property or_pk() As Integer
        Get
            ' CInt throws on a field that holds DBNull rather than giving 0, so the key must be
            ' filled before it is read.
            Return CInt(Me("or_pk"))
        End Get
        Set(ByVal value As Integer)
            Me("or_pk") = value
        End Set
    End Property

    Public Property or_cust_pk() As Integer
        Get
            Return CInt(Me("or_cust_pk"))
        End Get
        Set(ByVal value As Integer)
            Me("or_cust_pk") = value
        End Set
    End Property

    Public Property or_ponumber() As String
        Get
            ' DBNull.ToString() gives an empty string, so a missing PO number reads as empty
            ' instead of failing.
            Return Me("or_ponumber").ToString()
        End Get
        Set(ByVal value As String)
            Me("or_ponumber") = value
        End Set
    End Property

    Public Property or_Created() As Date
        Get
            ' As with the key, CDate throws when the field holds DBNull.
            Return CDate(Me("or_Created"))
        End Get
        Set(ByVal value As Date)
            Me("or_Created") = value
        End Set
    End Property

    ''' <summary>
    ''' Fills the orders of one customer, oldest key first.
    ''' </summary>
    Public Sub FillByParentPrimaryKey(ByVal customerID As Integer)
        ' customerID goes in as the @p0 parameter rather than being spliced into the SQL text; a
        ' customer without orders matches no row.
        FillDataTable("SELECT * FROM Orders WHERE or_cust_pk = @p0 ORDER BY or_pk", customerID)
    End Sub

End Class
