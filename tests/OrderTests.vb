''' <summary>
''' Tests the order windows by driving the program through its main window: customers are added or
''' opened by ID, the customer form's View Orders opens a CustomerOrdersForm child, and orders are
''' created with the maintenance toolbar's New and Save. Each helper returns the newest child window
''' of its type, so every step acts on the window that the previous click opened. Assertions check
''' window captions, text boxes and the customer's order combo, and read saved rows back through
''' OrdersBO.
''' </summary>
Public Class OrderTests
    Inherits ProgramTest

    ''' <summary>
    ''' Fills the main toolbar's ID box and clicks View Customer By ID. A form opens even for an ID
    ''' that matches no customer, which the refusal test relies on.
    ''' </summary>
    Private Function OpenCustomer(ByVal id As Integer) As CustomersForm
        Main.tstbCustomerID.Text = id.ToString()
        Main.tsbViewCustomerByID.PerformClick()
        Return Child(Of CustomersForm)()
    End Function

    ''' <summary>Opens the customer's orders, adds one with New and Save, and gives its key.</summary>
    Private Function AddOrder(ByVal customer As CustomersForm, ByVal po As String, ByVal created As String) As Integer
        customer.btnViewOrders.PerformClick()
        Dim orders As CustomerOrdersForm = Child(Of CustomerOrdersForm)()
        ClickToolbar(orders.MaintenanceFormToolStrip1, "New")
        ' Textbox2 holds the PO number and Textbox3 the created date, as the stored-row checks
        ' show.
        orders.Textbox2.Text = po
        orders.Textbox3.Text = created
        ClickToolbar(orders.MaintenanceFormToolStrip1, "Save")
        ' The key is read after Save, when the business object holds the saved order.
        Return orders.OrdersBO1.or_pk
    End Function

    ''' <summary>
    ''' GetItemText gives the text the combo shows rather than the bound item, so the tests can
    ''' compare it with the "date (key)" strings.
    ''' </summary>
    Private Shared Function ListTexts(ByVal list As ComboBox) As String()
        Return list.Items.Cast(Of Object)().Select(Function(item) list.GetItemText(item)).ToArray()
    End Function

    <Fact>
    Public Sub NewOrderIsStoredForTheCustomerAndListedWhenTheCustomerOpensAgain()
        Dim customer As CustomersForm = AddCustomer("Mary", "Smith")
        Dim customerId As Integer = customer.CustomersBO1.cust_pk
        customer.btnViewOrders.PerformClick()
        Dim orders As CustomerOrdersForm = Child(Of CustomerOrdersForm)()
        ' With no orders yet, the caption shows the empty placeholder.
        Assert.Equal("[No Order Found]", orders.Text)
        Assert.Equal("Mary Smith", orders.lblCustomerName.Text)

        ClickToolbar(orders.MaintenanceFormToolStrip1, "New")
        Assert.Equal("PO# [New Order] - Orders", orders.Text)
        orders.Textbox2.Text = "PO-1"
        ' The date is typed as yyyy-MM-dd and stored as #12/14/2026#, so the form parses the text
        ' into a date.
        orders.Textbox3.Text = "2026-12-14"
        ClickToolbar(orders.MaintenanceFormToolStrip1, "Save")
        Dim first As Integer = orders.OrdersBO1.or_pk
        Assert.Equal("PO# PO-1 - Orders", orders.Text)
        Using stored As New OrdersBO()
            stored.FillByParentPrimaryKey(customerId)
            Assert.Equal(1, stored.Count)
            ' Checks that the saved row keeps the key Save gave and points at this customer.
            Assert.Equal({first, customerId}, {stored.or_pk, stored.or_cust_pk})
            Assert.Equal("PO-1", stored.or_ponumber)
            Assert.Equal(#12/14/2026#, stored.or_Created)
        End Using

        ClickToolbar(orders.MaintenanceFormToolStrip1, "New")
        orders.Textbox2.Text = "PO-2"
        orders.Textbox3.Text = "2026-12-15"
        ClickToolbar(orders.MaintenanceFormToolStrip1, "Save")
        Dim second As Integer = orders.OrdersBO1.or_pk
        ' Previous and Next move between the customer's two orders, and the caption and text boxes
        ' follow the current row.
        ClickToolbar(orders.MaintenanceFormToolStrip1, "Previous")
        Assert.Equal("PO# PO-1 - Orders", orders.Text)
        Assert.Equal("PO-1", orders.Textbox2.Text)
        ClickToolbar(orders.MaintenanceFormToolStrip1, "Next")
        Assert.Equal("PO# PO-2 - Orders", orders.Text)

        ' Reopening the customer lists one entry per order as the date's default text followed by
        ' the key in brackets, in the order the orders were added.
        Assert.Equal({String.Format("{0} ({1})", #12/14/2026#, first), String.Format("{0} ({1})", #12/15/2026#, second)},
                     ListTexts(OpenCustomer(customerId).cboCustomerOrders))
    End Sub

    <Fact>
    Public Sub ViewOrdersShowsTheFirstOrTheChosenOrderInsideTheMainWindow()
        Dim customer As CustomersForm = AddCustomer("Mary", "Smith")
        Dim first As Integer = AddOrder(customer, "PO-1", "2026-12-14")
        AddOrder(customer, "PO-2", "2026-12-15")
        Dim withoutOrders As CustomersForm = AddCustomer("Bob", "Adams")

        customer = OpenCustomer(customer.CustomersBO1.cust_pk)
        customer.btnViewOrders.PerformClick()
        Dim orders As CustomerOrdersForm = Child(Of CustomerOrdersForm)()
        ' The orders window opens as an MDI child of the main window.
        Assert.Same(Main, orders.MdiParent)
        Assert.Equal("PO# PO-1 - Orders", orders.Text)
        ' With no order chosen, the first one shows: Textbox1 holds its key and Textbox3 holds the
        ' date's default text.
        Assert.Equal({first.ToString(), "PO-1", #12/14/2026#.ToString()}, {orders.Textbox1.Text, orders.Textbox2.Text, orders.Textbox3.Text})

        ' Index 1 is the second order, PO-2, so View Orders opens that one instead.
        customer.cboCustomerOrders.SelectedIndex = 1
        customer.btnViewOrders.PerformClick()
        Assert.Equal("PO# PO-2 - Orders", Child(Of CustomerOrdersForm)().Text)

        withoutOrders.btnViewOrders.PerformClick()
        Assert.Equal("[No Order Found]", Child(Of CustomerOrdersForm)().Text)
    End Sub

    <Fact>
    Public Sub ViewOrdersRefusesANewCustomerAndDoesNothingOnAnEmptyWindow()
        Main.tsbAddCustomer.PerformClick()
        ' An unsaved customer has no ID, so View Orders throws instead of opening a window.
        Dim refused As ArgumentException = Assert.Throws(Of ArgumentException)(Sub() Child(Of CustomersForm)().btnViewOrders.PerformClick())
        Assert.Equal("A customer ID is required.", refused.Message)

        ' ID 99 matches no customer here, and View Orders on that empty window opens no orders
        ' window.
        OpenCustomer(99).btnViewOrders.PerformClick()
        Assert.Empty(Main.MdiChildren.OfType(Of CustomerOrdersForm)())
    End Sub

    <Fact>
    Public Sub OrderListFollowsTheCustomerShown()
        Dim adams As CustomersForm = AddCustomer("Bob", "Adams")
        Dim adamsOrder As Integer = AddOrder(adams, "PO-A", "2026-01-02")
        Dim allen As CustomersForm = AddCustomer("Cy", "Allen")
        AddOrder(allen, "PO-B", "2026-02-03")
        AddOrder(allen, "PO-C", "2026-03-04")

        ' Letter A returns both Adams and Allen. The combo is refilled as the toolbar moves: one
        ' entry for Adams, two for Allen, then back to Adams.
        Main.tscbLastNameLeter.SelectedItem = "A"c
        Main.tsbViewCustomerByLetter.PerformClick()
        Dim form As CustomersForm = Child(Of CustomersForm)()
        Dim adamsList As String() = {String.Format("{0} ({1})", #1/2/2026#, adamsOrder)}
        Assert.Equal(adamsList, ListTexts(form.cboCustomerOrders))
        ClickToolbar(form.MaintenanceFormToolStrip1, "Next")
        Assert.Equal(2, form.cboCustomerOrders.Items.Count)
        ClickToolbar(form.MaintenanceFormToolStrip1, "Previous")
        Assert.Equal(adamsList, ListTexts(form.cboCustomerOrders))
    End Sub

    <Fact>
    Public Sub ListIsFilledWithTheParameterValuesGivenAndLeftEmptyWithoutACurrentRow()
        Dim adams As CustomersForm = AddCustomer("Bob", "Adams")
        Dim adamsOrder As Integer = AddOrder(adams, "PO-A", "2026-01-02")
        Dim allen As Integer = AddCustomer("Cy", "Allen").CustomersBO1.cust_pk
        Dim given As New List(Of Integer)

        ' The form is created but not yet shown, so handlers added before Show see the list being
        ' filled.
        Dim redirected As CustomersForm = EgBaseForm.CreateSingleRecordForm(Of CustomersForm)(allen)
        AddHandler redirected.cboCustomerOrders.ListPopulating,
            Sub(e)
                ' The fill passes a single parameter, the customer key. Overwriting it makes
                ' Allen's form list Adams's order.
                given.Add(e.Parameters.Length)
                e.Parameters(0).Value = adams.CustomersBO1.cust_pk
            End Sub
        redirected.MdiParent = Main
        redirected.Show()
        Assert.Equal({1}, given)
        ' Items are DataRowView rows whose "Value" column holds the order key.
        Assert.Equal({adamsOrder}, redirected.cboCustomerOrders.Items.Cast(Of DataRowView)().Select(Function(item) CInt(item("Value"))))

        ' Key 99 gives no current row, so ListPopulating is never raised and the combo stays
        ' empty.
        Dim empty As CustomersForm = EgBaseForm.CreateSingleRecordForm(Of CustomersForm)(99)
        AddHandler empty.cboCustomerOrders.ListPopulating, Sub(e) given.Add(e.Parameters.Length)
        empty.MdiParent = Main
        empty.Show()
        Assert.Equal({1}, given)
        Assert.Empty(empty.cboCustomerOrders.Items)
    End Sub

End Class
