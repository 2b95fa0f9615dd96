''' <summary>
''' Drives the customer form end to end through the main window's toolbar and the form factories,
''' using the main window, child lookup, toolbar clicking and customer seeding that it inherits.
''' Results are read back from captions, text boxes and the form's CustomersBO1. Stored data is read
''' from a fresh CustomersBO holding every customer. The tests pin down which load mode wins when
''' several are set, and what the caption shows for a new, a found or a missing customer.
''' </summary>
Public Class CustomerTests
    Inherits ProgramTest

    ''' <summary>
    ''' An empty start makes the pattern '%', which matches every non-null last name, so this reads
    ''' back all stored customers ordered by last name, then first name, then key.
    ''' </summary>
    Private Shared Function AllCustomers() As CustomersBO
        Dim customers As New CustomersBO()
        customers.FillByStartOfLast(String.Empty)
        Return customers
    End Function

    Private Function Shown(ByVal form As CustomersForm) As CustomersForm
        form.MdiParent = Main
        form.Show()
        Return form
    End Function

    <Fact>
    Public Sub AddCustomerStoresItAndTheCaptionFollows()
        Main.tsbAddCustomer.PerformClick()
        Dim form As CustomersForm = Child(Of CustomersForm)()
        Assert.Equal("[New Customer] - Customers", form.Text)
        ' An added row holds its type defaults, so the key reads 0 until Save puts the database's
        ' key in it.
        Assert.Equal("0", form.Textbox1.Text)
        Assert.False(form.Textbox1.Enabled, "The key box must take no typing.")

        form.Textbox2.Text = "Mary"
        form.Textbox3.Text = "Ann"
        form.Textbox4.Text = "Smith"
        ClickToolbar(form.MaintenanceFormToolStrip1, "Save")
        Dim id As Integer = CInt(form.Textbox1.Text)
        Assert.True(id > 0)
        Assert.Equal("Smith - Customers", form.Text)

        form.Textbox4.Text = "Jones"
        ClickToolbar(form.MaintenanceFormToolStrip1, "Save")
        ' A second Save on the same form updates the stored row rather than adding one, so the
        ' count below is 1.
        Assert.Equal("Jones - Customers", form.Text)
        Using stored As CustomersBO = AllCustomers()
            Assert.Equal(1, stored.Count)
            ' Empty name parts are dropped before joining, so the three filled parts give Mary Ann
            ' Jones.
            Assert.Equal("Mary Ann Jones", stored.GetCustomerName(id))
        End Using
    End Sub

    <Fact>
    Public Sub ViewCustomerByIdShowsItOrNoCustomerOrRefusesAnEmptyBox()
        Dim id As Integer = AddCustomer("Mary", "Smith").CustomersBO1.cust_pk

        Main.tstbCustomerID.Text = id.ToString()
        Main.tsbViewCustomerByID.PerformClick()
        Dim found As CustomersForm = Child(Of CustomersForm)()
        Assert.Equal("Smith - Customers", found.Text)
        Assert.Equal({id.ToString(), "Mary", "Smith"}, {found.Textbox1.Text, found.Textbox2.Text, found.Textbox4.Text})

        ' One past the only key this test made, so the lookup finds no customer.
        Main.tstbCustomerID.Text = (id + 1).ToString()
        Main.tsbViewCustomerByID.PerformClick()
        Dim missing As CustomersForm = Child(Of CustomersForm)()
        Assert.Equal("[No Customer Found]", missing.Text)
        Assert.Equal({"", "", ""}, {missing.Textbox1.Text, missing.Textbox2.Text, missing.Textbox4.Text})
        ' With no current row the typing goes nowhere: no row is created, so Count stays 0.
        missing.Textbox4.Text = "Typed"
        Assert.Equal(0, missing.CustomersBO1.Count)

        Main.tstbCustomerID.Text = String.Empty
        Dim refused As InvalidOperationException = Assert.Throws(Of InvalidOperationException)(Sub() Main.tsbViewCustomerByID.PerformClick())
        Assert.Equal("You cannot view a customer unless you first enter an ID.", refused.Message)
    End Sub

    <Fact>
    Public Sub ViewCustomersByLetterWalksThemAndNavsToTheKeyGiven()
        AddCustomer("Ann", "Baker")
        AddCustomer("Bob", "Adams")
        Dim allen As Integer = AddCustomer("Cy", "Allen").CustomersBO1.cust_pk

        ' The letter A matches Adams and Allen but not Baker, and sorting by last name puts Adams
        ' first.
        Main.tscbLastNameLeter.SelectedItem = "A"c
        Main.tsbViewCustomerByLetter.PerformClick()
        Dim form As CustomersForm = Child(Of CustomersForm)()
        Assert.Equal(2, form.CustomersBO1.Count)
        Assert.Equal("Adams - Customers", form.Text)
        ClickToolbar(form.MaintenanceFormToolStrip1, "Next")
        Assert.Equal("Allen - Customers", form.Text)
        Assert.Equal("Cy", form.Textbox2.Text)
        ClickToolbar(form.MaintenanceFormToolStrip1, "Next")
        Assert.Equal("Allen - Customers", form.Text)
        ClickToolbar(form.MaintenanceFormToolStrip1, "Previous")
        Assert.Equal("Adams - Customers", form.Text)

        ' With an ID in the nav box, the newly opened form starts on that key instead of on its
        ' first row.
        Main.tstbNavID.Text = allen.ToString()
        Main.tsbViewCustomerByLetter.PerformClick()
        Assert.Equal("Allen - Customers", Child(Of CustomersForm)().Text)

        Main.tscbLastNameLeter.SelectedIndex = -1
        Main.tstbNavID.Text = String.Empty
        Main.tsbViewCustomerByLetter.PerformClick()
        Assert.Equal(3, Child(Of CustomersForm)().CustomersBO1.Count)
    End Sub

    <Fact>
    Public Sub FactoriesLoadAndNavigateTheFormOnShow()
        AddCustomer("Bob", "Adams")
        Dim baker As Integer = AddCustomer("Ann", "Baker").CustomersBO1.cust_pk
        Dim table As DataTable = AllCustomers().CurrentDataTable

        Dim entry As CustomersForm = Shown(EgBaseForm.CreateDataEntryForm(Of CustomersForm)())
        Assert.Equal(DataRowState.Added, entry.CustomersBO1.CurrentRow.RowState)
        Assert.Equal("[New Customer] - Customers", entry.Text)
        Assert.Equal("Baker - Customers", Shown(EgBaseForm.CreateSingleRecordForm(Of CustomersForm)(baker)).Text)
        Dim loaded As CustomersForm = Shown(EgBaseForm.CreateDataLoadedForm(Of CustomersForm)(table))
        Assert.Equal({2, 0}, {loaded.CustomersBO1.Count, loaded.CustomersBO1.CurrentRowIndex})
        Assert.Equal("Adams - Customers", loaded.Text)
        Assert.Equal("Baker - Customers", Shown(EgBaseForm.CreateAutoLoadAndNavForm(Of CustomersForm)(table, baker)).Text)

        Dim toNew As CustomersForm = Shown(EgBaseForm.CreateNavToNewForm(Of CustomersForm)())
        Assert.Equal(1, toNew.CustomersBO1.Count)
        Assert.Equal("[New Customer] - Customers", toNew.Text)
        Dim toRecord As CustomersForm = Shown(EgBaseForm.CreateNavToRecordForm(Of CustomersForm)(baker))
        ' Nav-to-record on its own loads nothing to navigate in, so the form stays empty and the
        ' caption carries no item name.
        Assert.Equal(0, toRecord.CustomersBO1.Count)
        Assert.Equal("Customers", toRecord.Text)

        Dim loadThenNew As CustomersForm = EgBaseForm.CreateSingleRecordForm(Of CustomersForm)(baker)
        ' Adding nav-to-new on top of a single-record load keeps the loaded row and makes the new
        ' row current at index 1.
        EgBaseForm.ConfigNavToNewForm(loadThenNew)
        Shown(loadThenNew)
        Assert.Equal({2, 1}, {loadThenNew.CustomersBO1.Count, loadThenNew.CustomersBO1.CurrentRowIndex})
    End Sub

    <Fact>
    Public Sub LastLoadModeConfiguredWinsAndASuppliedTableWinsOverAnId()
        AddCustomer("Bob", "Adams")
        Dim baker As Integer = AddCustomer("Ann", "Baker").CustomersBO1.cust_pk
        Dim table As DataTable = AllCustomers().CurrentDataTable

        Dim reconfigured As CustomersForm = EgBaseForm.CreateDataLoadedForm(Of CustomersForm)(table)
        ' The single-record setting replaces the table load configured before it, so only one row
        ' loads.
        EgBaseForm.ConfigSingleRecordForm(reconfigured, baker)
        Assert.Equal(1, Shown(reconfigured).CustomersBO1.Count)

        Dim allSet As New CustomersForm()
        allSet.SetDataEntry(True)
        allSet.SetIdToLoad(baker)
        ' When all three are set through the setters, the table wins over both the ID and data
        ' entry.
        allSet.SetDataToLoad(table)
        Assert.Equal(2, Shown(allSet).CustomersBO1.Count)

        Dim idAndEntry As New CustomersForm()
        idAndEntry.SetDataEntry(True)
        idAndEntry.SetIdToLoad(baker)
        ' An ID beats data entry: the stored customer is shown, not a new one.
        Assert.Equal("Baker - Customers", Shown(idAndEntry).Text)
    End Sub

    <Fact>
    Public Sub NavToAKeyNeedsRowsAndCaptionsNeedAnItemNameProperty()
        Dim baker As Integer = AddCustomer("Ann", "Baker").CustomersBO1.cust_pk
        Dim empty As DataTable = AllCustomers().CurrentDataTable.Clone()

        ' Navigating to a key in a table with no rows finds nothing, and the caption reports that
        ' no customer was found.
        Dim onEmpty As CustomersForm = Shown(EgBaseForm.CreateAutoLoadAndNavForm(Of CustomersForm)(empty, baker))
        Assert.Equal(0, onEmpty.CustomersBO1.Count)
        Assert.Equal("[No Customer Found]", onEmpty.Text)

        Dim noCaption As CustomersForm = EgBaseForm.CreateSingleRecordForm(Of CustomersForm)(baker)
        ' Without an item name property, the caption is the form's plain title.
        noCaption.ItemNameProperty = String.Empty
        Assert.Equal("Customers", Shown(noCaption).Text)
    End Sub

End Class
