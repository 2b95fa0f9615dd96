Imports MicroFour.StrataFrame
Public Class MainForm

    ''' <summary>
    ''' This class is just to show some basics of default base forms.  The MainForm is normally the
    ''' location where the business layer should be intantiated to set some configuration options.
    ''' </summary>
    ''' <remarks></remarks>

#Region " Constructors "

    Public Sub New()

        Me.InitializeComponent()
        ' This must run after InitializeComponent, which creates tscbLastNameLeter; earlier the
        ' combo box is still Nothing.
        Me.LoadLetters()

    End Sub

#End Region

#Region " Tool Strip "

    Private Sub tsmiArrangeIcons_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiArrangeIcons.Click

        Me.LayoutMdi(MdiLayout.ArrangeIcons)

    End Sub

    Private Sub tsmiCascade_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiCascade.Click

        Me.LayoutMdi(MdiLayout.Cascade)

    End Sub

    Private Sub tsmiTileVertically_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiTileVertically.Click

        Me.LayoutMdi(MdiLayout.TileVertical)

    End Sub

    Private Sub tsmiTileHorizontally_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiTileHorizontally.Click

        Me.LayoutMdi(MdiLayout.TileHorizontal)

    End Sub

    Private Sub tsmiCloseAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiCloseAll.Click

        Dim frm As Form

        ' MdiChildren gives back an array, so closing children during the loop does not change the
        ' list being walked.
        For Each frm In Me.MdiChildren
            ' A child that cancels its own closing stays open.
            frm.Close()
        Next

    End Sub

    Private Sub tsmiExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiExit.Click

        ' This closes every open form, child windows included, and then ends the message loop.
        Application.Exit()

    End Sub

#End Region

#Region " Tool Strip Events (Load Customers Windows) "

    Private Sub tsbAddCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAddCustomer.Click

        'When calling to create a new BaseForm with a Data Entry Mode, use a method like the one in the BaseForm.  Due
        '  to not being able to inherit two classes (the form can inherit either System.Windows.Forms.Form or BaseForm.
        '  So instead, use a generic method.  This method is really just a wrapper around the constructor, but formatted
        '  in a way to speed things up for the developer to be able to just create an instance of the new form without
        '  the BaseForm Class.
        Dim frm As CustomersForm = EgBaseForm.CreateDataEntryForm(Of CustomersForm)()

        'Show should not be a general call on a Form.  Since the form could be used in another BaseForm that might be
        '  displayed as a docking form (which could have the DockPanel as the perant), This is just a simple example
        '  of opening the diolag from a parent form.
        frm.MdiParent = Me

        frm.Show()

    End Sub

    Private Sub tsbViewCustomerByID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbViewCustomerByID.Click

        'Make sure that there is text in the text box.
        If String.IsNullOrEmpty(Me.tstbCustomerID.Text) Then
            ' An empty box is rejected here, but text that is not a number passes this check and
            ' CInt below throws instead.
            Throw New InvalidOperationException("You cannot view a customer unless you first enter an ID.")
        End If

        'Parse out the ID.
        Dim id As Integer = CInt(Me.tstbCustomerID.Text)

        'When calling to create a new BaseForm that can load a single record, use a generic method call since the
        '  BaseForm cannot be genericaly inherited from.  This line of code is just doing the 3 lines of code that
        '  CreateSingleRecordForm is doing.  See the comment above on the CreateNewForm method call for more detailed
        '  information.
        '
        'One common mistake is to pass the strLastNameStart value to a Forms New sub, because you think you might need
        '  it at that point.  Generally speaking it will make code to be submitted and fixed very annoying to the person
        '  that gets it.  So do not use any data parameters in the constructor of the Form (MDI Form, BaseForm, or any
        '  other).
        Dim frm As CustomersForm = EgBaseForm.CreateSingleRecordForm(Of CustomersForm)(id)

        'Show should not be a general call on a Form.  Since the form could be used in another BaseForm that might be
        '  displayed as a docking form (which could have the DockPanel as the perant), This is just a simple example
        '  of opening the diolag from a parent form.
        frm.MdiParent = Me

        frm.Show()

    End Sub

    Private Sub tsbViewCustomerByLetter_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles tsbViewCustomerByLetter.Click

        Dim strLastNameStart As String = String.Empty
        ' When the Nav box is empty this stays 0, and 0 means "no navigation", so an ID of 0 can
        ' never be navigated to.
        Dim intCurrentID As Integer

        'Parse out the Last Name.
        If String.IsNullOrEmpty(Me.tscbLastNameLeter.Text) = False Then strLastNameStart = Me.tscbLastNameLeter.Text

        'Parse out the ID.
        If String.IsNullOrEmpty(Me.tstbNavID.Text) = False Then intCurrentID = CInt(Me.tstbNavID.Text)

        'Create the business object and get the data.
        Dim boCust As New CustomersBO

        ' Only the load and the form creation are inside the Try; a non-numeric Nav ID makes CInt
        ' throw earlier, before the business object exists.
        Try

            'Load up the Business Object that will have the DataTable that will be loaded into the BaseForm.
            boCust.FillByStartOfLast(strLastNameStart)

            'When calling to create a new BaseForm that can load a multiple records (DataTable only), use a method like
            '  the one that is below.  This is just doing the 3 lines of code that CreateDataLoadedForm is doing.  This
            '  method is useful if you are not planning on changing the settings after you set the data.  The SetData
            '  method would normally set the last navigated to ID, but since the value is not being passed as a paramter,
            '  SetData have the same functionality as if the DataTable is being passed in the constructor.  You can also
            '  call CreateNewForm(Of CustomersForm)() to create the form and set all the data separatly, but that really
            '  just takes more code writing.
            Dim frm As CustomersForm

            'Show should not be a general call on a Form.  Since the form could be used in another BaseForm that might be
            '  displayed as a docking form (which could have the DockPanel as the perant), This is just a simple example
            '  of opening the diolag from a parent form.
            If intCurrentID = 0 Then

                ' This form takes only the loaded table, with no starting record.
                frm = EgBaseForm.CreateDataLoadedForm(Of CustomersForm)(boCust.CurrentDataTable)

            Else

                ' This form gets the same table plus the ID to move to once it loads.
                frm = EgBaseForm.CreateAutoLoadAndNavForm(Of CustomersForm)(boCust.CurrentDataTable, intCurrentID)

            End If

            ' MdiParent is set before Show so the child opens inside this window and is listed
            ' under the Windows menu, which is the MdiWindowListItem.
            frm.MdiParent = Me

            ' Show does not wait, so the Finally below runs as soon as the form is on screen.
            frm.Show()

        Finally

            'This should be done in the Finally part of the block, so the object will be destroyed even if an error happens
            '  when loading the data.  In most objects during the loading process it should call the DisposeOf method on
            '  the object, but to insure that everything is completed propperly it is done here.
            If boCust Is Nothing = False Then boCust.Dispose()

        End Try

    End Sub

#End Region

#Region " Mdi Form Events "

    Private Sub MainForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        'Open the Example InfoForm.
        Dim frm As New ExampleInfoForm
        ' This works only because the designer sets IsMdiContainer before Load runs.
        frm.MdiParent = Me
        frm.Show()

    End Sub

#End Region

#Region " Helper Functions "

    Private Sub LoadLetters()

        Dim intCurASCII As Integer = 65

        For intCurASCII = 65 To 90

            ' 65 to 90 are the character codes for "A" to "Z", so the combo box holds the 26
            ' capital letters in order.
            Me.tscbLastNameLeter.Items.Add(ChrW(intCurASCII))

        Next

    End Sub

#End Region

End Class
