''' <summary>
''' Opens a customer-orders window for the current customer, passing along any order picked in the
''' combo box, and feeds that customer's key into the combo's list query.
''' </summary>
Public Class CustomersForm

    Private Sub btnViewOrders_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewOrders.Click

        ' With no rows or no current row there is no customer key to read, so nothing opens.
        If CustomersBO1.Count = 0 OrElse _
            CustomersBO1.CurrentRowIndex < 0 Then
            Return
        End If

        Dim ordersForm As CustomerOrdersForm
        Dim customerId, orderId As Integer

        customerId = CustomersBO1.cust_pk

        If cboCustomerOrders.SelectedItem IsNot Nothing Then

            orderId = CInt(cboCustomerOrders.SelectedValue)

        End If

        ordersForm = New CustomerOrdersForm(customerId)

        ' orderId keeps its default of 0 when no order is selected, which skips the navigation
        ' setup.
        If orderId > 0 Then

            ConfigNavToRecordForm(Of CustomerOrdersForm)(ordersForm, orderId)

        End If

        ' The new window shares this form's MDI parent.
        ordersForm.MdiParent = Me.MdiParent
        ordersForm.Show()

    End Sub

    Private Sub cboCustomerOrders_ListPopulating(ByVal e As MicroFour.StrataFrame.UI.ListPopulatingEventArgs) Handles cboCustomerOrders.ListPopulating

        ' Parameter 0 gets the current customer's key.
        e.Parameters(0).Value = CustomersBO1.cust_pk

    End Sub

End Class
