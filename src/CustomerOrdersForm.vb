''' <summary>
''' Shows one customer's orders: the constructor rejects ID zero, stores the ID and displays the
''' name fetched through CustomersBO. The OrdersBO1 handlers reuse that ID to load the customer's
''' orders and as the default or_cust_pk value.
''' </summary>
Public Class CustomerOrdersForm

    Public Sub New(ByVal customerID As Integer)

        If customerID = 0 Then
            Throw New ArgumentException("A customer ID is required.")
        End If

        ' Stored before SetCustomerName runs, because that method reads it.
        Me.CustomerID = customerID

        InitializeComponent()

        SetCustomerName()
    End Sub

    Private _customerID As Integer
    Public Property CustomerID() As Integer
        Get
            Return _customerID
        End Get
        Set(ByVal value As Integer)
            _customerID = value
        End Set
    End Property

    Private Sub OrdersBO1_ParentFormLoading() Handles OrdersBO1.ParentFormLoading
        OrdersBO1.FillByParentPrimaryKey(CustomerID)
    End Sub

    Private Sub OrdersBO1_SetDefaultValues() Handles OrdersBO1.SetDefaultValues
        OrdersBO1.or_cust_pk = CustomerID
    End Sub

    Private Sub SetCustomerName()

        Dim name As String = String.Empty

        Using customerBO As New CustomersBO()
            name = customerBO.GetCustomerName(Me.CustomerID)
        End Using

        Me.lblCustomerName.Text = name

    End Sub

End Class
