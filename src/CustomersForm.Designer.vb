<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CustomersForm
    Inherits EgBaseForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim CustomersBO1_FillParams As MicroFour.StrataFrame.UI.ListPopulationSettings = New MicroFour.StrataFrame.UI.ListPopulationSettings
        Me.GradientFormHeader1 = New MicroFour.StrataFrame.UI.Windows.Forms.GradientFormHeader(Me.components)
        Me.CustomersBO1 = New BaseFormExample.CustomersBO(Me.components)
        Me.ToolStripContainer1 = New System.Windows.Forms.ToolStripContainer
        Me.cboCustomerOrders = New MicroFour.StrataFrame.UI.Windows.Forms.ComboBox
        Me.Label5 = New MicroFour.StrataFrame.UI.Windows.Forms.Label
        Me.btnViewOrders = New MicroFour.StrataFrame.UI.Windows.Forms.Button
        Me.Textbox4 = New MicroFour.StrataFrame.UI.Windows.Forms.Textbox
        Me.Textbox3 = New MicroFour.StrataFrame.UI.Windows.Forms.Textbox
        Me.Textbox2 = New MicroFour.StrataFrame.UI.Windows.Forms.Textbox
        Me.Textbox1 = New MicroFour.StrataFrame.UI.Windows.Forms.Textbox
        Me.Label4 = New MicroFour.StrataFrame.UI.Windows.Forms.Label
        Me.Label3 = New MicroFour.StrataFrame.UI.Windows.Forms.Label
        Me.Label2 = New MicroFour.StrataFrame.UI.Windows.Forms.Label
        Me.Label1 = New MicroFour.StrataFrame.UI.Windows.Forms.Label
        Me.MaintenanceFormToolStrip1 = New MicroFour.StrataFrame.UI.Windows.Forms.MaintenanceFormToolStrip
        Me.ToolStripContainer1.ContentPanel.SuspendLayout()
        Me.ToolStripContainer1.TopToolStripPanel.SuspendLayout()
        Me.ToolStripContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GradientFormHeader1
        '
        Me.GradientFormHeader1.DetailText = "This form inherits from BaseForm, thus has that type's capabilities."
        Me.GradientFormHeader1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GradientFormHeader1.Location = New System.Drawing.Point(0, 0)
        Me.GradientFormHeader1.Name = "GradientFormHeader1"
        Me.GradientFormHeader1.ParentContainer = Me
        Me.GradientFormHeader1.PropertyToLocalize = "Title"
        Me.GradientFormHeader1.Size = New System.Drawing.Size(454, 60)
        Me.GradientFormHeader1.TabIndex = 0
        Me.GradientFormHeader1.Title = "BaseForm Example: Customer form"
        Me.GradientFormHeader1.TitleShadowColor = System.Drawing.Color.Gold
        '
        'CustomersBO1
        '
        Me.CustomersBO1.ParentContainer = Me
        Me.CustomersBO1.RetrieveConcurrencyRowHandler = Nothing
        Me.CustomersBO1.SynchronizingObject = Me
        '
        'ToolStripContainer1
        '
        '
        'ToolStripContainer1.ContentPanel
        '
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.cboCustomerOrders)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.Label5)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.btnViewOrders)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.Textbox4)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.Textbox3)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.Textbox2)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.Textbox1)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.Label4)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.Label3)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.Label2)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.Label1)
        Me.ToolStripContainer1.ContentPanel.Size = New System.Drawing.Size(454, 155)
        Me.ToolStripContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStripContainer1.Location = New System.Drawing.Point(0, 60)
        Me.ToolStripContainer1.Name = "ToolStripContainer1"
        Me.ToolStripContainer1.Size = New System.Drawing.Size(454, 180)
        Me.ToolStripContainer1.TabIndex = 1
        Me.ToolStripContainer1.Text = "ToolStripContainer1"
        '
        'ToolStripContainer1.TopToolStripPanel
        '
        Me.ToolStripContainer1.TopToolStripPanel.Controls.Add(Me.MaintenanceFormToolStrip1)
        '
        'cboCustomerOrders
        '
        Me.cboCustomerOrders.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboCustomerOrders.BusinessObject = Me.CustomersBO1
        Me.cboCustomerOrders.BusinessObjectEvaluated = True
        Me.cboCustomerOrders.FormattingEnabled = True
        Me.cboCustomerOrders.Location = New System.Drawing.Point(243, 121)
        Me.cboCustomerOrders.Name = "cboCustomerOrders"
        Me.cboCustomerOrders.ParentContainer = Me
        CustomersBO1_FillParams.BusinessObjectType = "BaseFormExample.OrdersBO"
        CustomersBO1_FillParams.DisplayFieldNames.AddRange(New String() {"or_Created", "or_pk"})
        CustomersBO1_FillParams.DropDownFormatString = ""
        CustomersBO1_FillParams.FormatString = "{0} ({1})"
        CustomersBO1_FillParams.MethodToExecute = "FillByParentPrimaryKey;System.Int32"
        CustomersBO1_FillParams.ValueMember = "or_pk"
        Me.cboCustomerOrders.PopulationDataSourceSettings = CustomersBO1_FillParams
        Me.cboCustomerOrders.PopulationType = MicroFour.StrataFrame.UI.ListPopulationType.BusinessObject
        Me.cboCustomerOrders.Size = New System.Drawing.Size(199, 21)
        Me.cboCustomerOrders.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.IgnoreManageReadOnlyState = True
        Me.Label5.Location = New System.Drawing.Point(97, 124)
        Me.Label5.Name = "Label5"
        Me.Label5.ParentContainer = Me
        Me.Label5.Size = New System.Drawing.Size(140, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Select Order to Display First:"
        '
        'btnViewOrders
        '
        Me.btnViewOrders.Location = New System.Drawing.Point(16, 119)
        Me.btnViewOrders.Name = "btnViewOrders"
        Me.btnViewOrders.ParentContainer = Me
        Me.btnViewOrders.Size = New System.Drawing.Size(75, 23)
        Me.btnViewOrders.TabIndex = 8
        Me.btnViewOrders.Text = "View Orders"
        '
        'Textbox4
        '
        Me.Textbox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Textbox4.BindingEditable = True
        Me.Textbox4.BindingField = "cust_LastName"
        Me.Textbox4.BusinessObject = Me.CustomersBO1
        Me.Textbox4.BusinessObjectEvaluated = True
        Me.Textbox4.Location = New System.Drawing.Point(71, 93)
        Me.Textbox4.Name = "Textbox4"
        Me.Textbox4.Size = New System.Drawing.Size(371, 20)
        Me.Textbox4.TabIndex = 7
        '
        'Textbox3
        '
        Me.Textbox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Textbox3.BindingEditable = True
        Me.Textbox3.BindingField = "cust_MiddleName"
        Me.Textbox3.BusinessObject = Me.CustomersBO1
        Me.Textbox3.BusinessObjectEvaluated = True
        Me.Textbox3.Location = New System.Drawing.Point(71, 67)
        Me.Textbox3.Name = "Textbox3"
        Me.Textbox3.Size = New System.Drawing.Size(371, 20)
        Me.Textbox3.TabIndex = 6
        '
        'Textbox2
        '
        Me.Textbox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Textbox2.BindingEditable = True
        Me.Textbox2.BindingField = "cust_FirstName"
        Me.Textbox2.BusinessObject = Me.CustomersBO1
        Me.Textbox2.BusinessObjectEvaluated = True
        Me.Textbox2.Location = New System.Drawing.Point(71, 41)
        Me.Textbox2.Name = "Textbox2"
        Me.Textbox2.Size = New System.Drawing.Size(371, 20)
        Me.Textbox2.TabIndex = 5
        '
        'Textbox1
        '
        Me.Textbox1.BindingEditable = True
        Me.Textbox1.BindingField = "cust_pk"
        Me.Textbox1.BusinessObject = Me.CustomersBO1
        Me.Textbox1.BusinessObjectEvaluated = True
        Me.Textbox1.Enabled = False
        Me.Textbox1.IgnoreManageReadOnlyState = True
        Me.Textbox1.Location = New System.Drawing.Point(71, 14)
        Me.Textbox1.Name = "Textbox1"
        Me.Textbox1.Size = New System.Drawing.Size(100, 20)
        Me.Textbox1.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.IgnoreManageReadOnlyState = True
        Me.Label4.Location = New System.Drawing.Point(13, 17)
        Me.Label4.Name = "Label4"
        Me.Label4.ParentContainer = Me
        Me.Label4.Size = New System.Drawing.Size(21, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "ID:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.IgnoreManageReadOnlyState = True
        Me.Label3.Location = New System.Drawing.Point(13, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.ParentContainer = Me
        Me.Label3.Size = New System.Drawing.Size(30, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Last:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.IgnoreManageReadOnlyState = True
        Me.Label2.Location = New System.Drawing.Point(13, 70)
        Me.Label2.Name = "Label2"
        Me.Label2.ParentContainer = Me
        Me.Label2.Size = New System.Drawing.Size(41, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Middle:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.IgnoreManageReadOnlyState = True
        Me.Label1.Location = New System.Drawing.Point(13, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.ParentContainer = Me
        Me.Label1.Size = New System.Drawing.Size(29, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "First:"
        '
        'MaintenanceFormToolStrip1
        '
        Me.MaintenanceFormToolStrip1.AllowMerge = False
        Me.MaintenanceFormToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MaintenanceFormToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.MaintenanceFormToolStrip1.Location = New System.Drawing.Point(3, 0)
        Me.MaintenanceFormToolStrip1.Name = "MaintenanceFormToolStrip1"
        Me.MaintenanceFormToolStrip1.ParentContainer = Me
        Me.MaintenanceFormToolStrip1.Size = New System.Drawing.Size(367, 25)
        Me.MaintenanceFormToolStrip1.TabIndex = 0
        Me.MaintenanceFormToolStrip1.UseAlternateThemeColors = True
        '
        'CustomersForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BusinessObject = Me.CustomersBO1
        Me.ClientSize = New System.Drawing.Size(454, 240)
        Me.Controls.Add(Me.ToolStripContainer1)
        Me.Controls.Add(Me.GradientFormHeader1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.ItemNameProperty = "cust_LastName"
        Me.Name = "CustomersForm"
        Me.NewItemName = "[New Customer]"
        Me.NoItemCaption = "[No Customer Found]"
        Me.PrimaryBusinessObject = Me.CustomersBO1
        Me.Text = "Customers"
        Me.TitleTemplate = "{0} - Customers"
        Me.ToolStripContainer1.ContentPanel.ResumeLayout(False)
        Me.ToolStripContainer1.ContentPanel.PerformLayout()
        Me.ToolStripContainer1.TopToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer1.TopToolStripPanel.PerformLayout()
        Me.ToolStripContainer1.ResumeLayout(False)
        Me.ToolStripContainer1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GradientFormHeader1 As MicroFour.StrataFrame.UI.Windows.Forms.GradientFormHeader
    Friend WithEvents CustomersBO1 As BaseFormExample.CustomersBO
    Friend WithEvents ToolStripContainer1 As System.Windows.Forms.ToolStripContainer
    Friend WithEvents Textbox4 As MicroFour.StrataFrame.UI.Windows.Forms.Textbox
    Friend WithEvents Textbox3 As MicroFour.StrataFrame.UI.Windows.Forms.Textbox
    Friend WithEvents Textbox2 As MicroFour.StrataFrame.UI.Windows.Forms.Textbox
    Friend WithEvents Textbox1 As MicroFour.StrataFrame.UI.Windows.Forms.Textbox
    Friend WithEvents Label4 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents Label3 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents Label2 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents Label1 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents MaintenanceFormToolStrip1 As MicroFour.StrataFrame.UI.Windows.Forms.MaintenanceFormToolStrip
    Friend WithEvents btnViewOrders As MicroFour.StrataFrame.UI.Windows.Forms.Button
    Friend WithEvents cboCustomerOrders As MicroFour.StrataFrame.UI.Windows.Forms.ComboBox
    Friend WithEvents Label5 As MicroFour.StrataFrame.UI.Windows.Forms.Label
End Class
