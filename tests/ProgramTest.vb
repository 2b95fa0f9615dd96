''' <summary>
''' Starts the program as AppMain does, on a database file of the test's own, and shows the main
''' window; each test then works it through its toolbars and menus.
''' </summary>
Public MustInherit Class ProgramTest
    Implements IDisposable

    Private ReadOnly _databaseFile As String = IO.Path.GetTempFileName()
    Protected ReadOnly Main As MainForm

    Protected Sub New()
        AppMain.SetUpDatabase(_databaseFile)
        Main = New MainForm()
        Main.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Main.Dispose()
        IO.File.Delete(_databaseFile)
    End Sub

    ''' <summary>The child window of that type that opened last.</summary>
    Protected Function Child(Of T As Form)() As T
        Return Main.MdiChildren.OfType(Of T)().Last()
    End Function

    ''' <summary>Clicks a button of a form's maintenance toolbar.</summary>
    Protected Shared Sub ClickToolbar(ByVal toolbar As ToolStrip, ByVal text As String)
        toolbar.Items.Cast(Of ToolStripItem)().Single(Function(item) item.Text = text).PerformClick()
    End Sub

    ''' <summary>Adds a customer through the main window's Add Customer and the form's Save.</summary>
    Protected Function AddCustomer(ByVal first As String, ByVal last As String) As CustomersForm
        Main.tsbAddCustomer.PerformClick()
        Dim form As CustomersForm = Child(Of CustomersForm)()
        form.Textbox2.Text = first
        form.Textbox4.Text = last
        ClickToolbar(form.MaintenanceFormToolStrip1, "Save")
        Return form
    End Function

End Class
